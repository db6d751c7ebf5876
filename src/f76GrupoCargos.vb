' A form that lists, adds and removes the links between one group's classes and job positions. The
' caller sets CR_CodGrupo and CR_NomeGrupo and then calls CR_Exibe, because both the grid query
' and the class list read mCodGrupo. The grid shows one row per record, with class, point range,
' position code and denomination. A grid click copies the selection into the module fields and the
' edit labels. Toolbar keys then use those fields to delete, or use the combo and the picklist
' result to save, through the one shared oClsCrg object.
#Region "Imports System"
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.DataTable80
Imports VBLibrary.DataControl80
Imports VBLibrary.d_Error
#End Region
Friend Class f76GrupoCargos
    Inherits VB6Form

    ''' <summary>
    ''' A shared data object whose connection is set in Form_Load and which is released in
    ''' Form_Unload; each use sets CodEmpresa and the other keys again before calling it, so values
    ''' from the previous operation never carry over.
    ''' </summary>
    Private oClsCrg As o76GrupoClasseCargo = New o76GrupoClasseCargo()
    ''' <summary>
    ''' Privilege string read once at load and passed to every CR_f76ChecaUsrPriv check.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Set by a combo click, by a grid click and by SALVA; sSetClasse looks for this value in the
    ''' combo.
    ''' </summary>
    Dim sCodClasse As String = ""
    Dim sCodCargo As String = ""
    ''' <summary>
    ''' Set only by a grid click, so EXCLUI deletes the class of the last clicked row even if the
    ''' combo was changed afterwards.
    ''' </summary>
    Dim sClasseGrade As String = ""
    Dim mCodGrupo As String = ""
    Dim mNomeGrupo As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Besides storing the code, this setter writes it to status bar panel 1 so the group is
    ''' visible on the form.
    ''' </summary>
    Public WriteOnly Property CR_CodGrupo() As String
        Set(ByVal Value As String)
            mCodGrupo = Value
            stBar.Panels.Item(1).Text = mCodGrupo
        End Set
    End Property

    Public WriteOnly Property CR_NomeGrupo() As String
        Set(ByVal Value As String)
            mNomeGrupo = Value
            stBar.Panels.Item(2).Text = mNomeGrupo
        End Set
    End Property

    ''' <summary>
    ''' Fills the grid before loading the group's classes into cbClasses.
    ''' </summary>
    Public Sub CR_Exibe()

        sMostraGrid()
        C_CES.C_sCarregaClasses(mCodGrupo, cbClasses)

    End Sub

    ''' <summary>
    ''' Linear scan of the combo list; the first exact match becomes the selection and the scan
    ''' stops, and with no match ListIndex stays as it was.
    ''' </summary>
    Private Sub sSetClasse()

        Dim IND As Short

        For IND = 0 To cbClasses.ListCount - 1
            If cbClasses.List(IND) = sCodClasse Then
                cbClasses.ListIndex = IND
                Exit Sub
            End If
            VB6Methods.DoEvents6()
        Next IND

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from oClsCrg, and the toolbar is reset to state "10222" on both success
    ''' and error.
    ''' </summary>
    Private Sub sMostraGrid()

        Dim lCont As Short
        Dim lsClasse As String = ""

        On Error GoTo L1

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Setting Rows to 1 clears the old data rows; the grid is then sized to fill its height at
        ' 235 twips per row, so a height of 2350 gives 10 rows.
        With grGrade
            .Rows = 1
            .Rows = CInt(grGrade.Height / 235)
        End With

        Dim lbCodNumerico As Boolean = CR77Lib.oModObj.CR_f76CodClasseNumerica

        With oClsCrg
            .CodEmpresa = P_EmpCargo
            .CodGrupo = mCodGrupo
            .TotalSet = True
            If lbCodNumerico Then
                .ClasseNumerica = 1
            Else
                .ClasseNumerica = 0
            End If
            .MontaSet()
            ' Retorno 0 means a record is current; the loop reads with LeProximo until Retorno
            ' becomes nonzero.
            If .Retorno = 0 Then
                lCont = 0
                lsClasse = ""
                Do While .Retorno = 0
                    ' When the class code changes, lCont is advanced one extra time, which leaves
                    ' an empty row before each new class. For records A, A, B: the first A goes to
                    ' row 2 because lCont goes 0 to 1 to 2, the second A to row 3, and B to row 5,
                    ' so rows 1 and 4 stay blank.
                    If .CodClasse <> lsClasse Then
                        lsClasse = .CodClasse
                        lCont = lCont + 1
                        ' Adds rows only when the data passes the height-based row count.
                        If lCont > grGrade.Rows - 1 Then
                            grGrade.Rows = lCont + 1
                        End If
                    End If
                    grGrade.Row = lCont
                    grGrade.Col = 0
                    grGrade.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                    grGrade.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grGrade.Text = .CodClasse
                    grGrade.Col = 1
                    grGrade.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                    grGrade.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    ' Shows the lower and upper points as a range, so 10 and 25 appear as "10-25".
                    grGrade.Text = VB6Methods.Format6(.PontosInferior, "##0", 0, 0) & "-" & VB6Methods.Format6(.PontosSuperior, "##0", 0, 0)
                    grGrade.Col = 2
                    grGrade.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                    grGrade.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grGrade.Text = .CodCargo
                    grGrade.Col = 3
                    grGrade.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                    grGrade.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grGrade.Text = .Denominacao
                    lCont = lCont + 1
                    If lCont > grGrade.Rows - 1 Then
                        grGrade.Rows = lCont + 1
                    End If
                    .LeProximo()
                    VB6Methods.DoEvents6()
                Loop
            End If
        End With

L0:
        CRTBAR1.CR_SetBarra("10222")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Shows the error and then resumes at L0, so the cursor and the toolbar are still restored.
L1:
        '-- Exibe a mensagem de erro gerada pela operação
        Dim iSeverity As Int16 = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Exibição da Tela", 0)
        Resume L0

    End Sub

    Private Sub cbClasses_Click() Handles cbClasses.Click

        ' Ignores clicks that leave nothing selected.
        If cbClasses.ListIndex <> -1 Then
            sCodClasse = cbClasses.Text
        End If

    End Sub

    ''' <summary>
    ''' Opens a picklist of enabled positions for the company, with quotes in the company code
    ''' doubled. The cursor set here returns to default in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlist_Click() Handles cmdPlist.Click

        Dim lbCodNumerico As Boolean

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        With PL1
            .Tipo = CRPLst80.crEnumTipoPickList.plNormal
            .Campo1 = "CodCargo"
            .Campo2 = "Denominacao"
            .TituloCol1 = "Cód."
            .TituloCol2 = "Denominação"
            .Titulo = "Cadastro de Cargos"
            .Sql = "CES_CARGO" & " WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
            lbCodNumerico = CR77Lib.oModObj.CR_f76CodCargoNumerico
            If lbCodNumerico Then
                ' The numeric ordering expression depends on HSIS.BDClasse: 0 uses Val, 1 and
                ' unlisted values use TO_NUMBER, and 2 to 4 use Cast as int.
                If HSIS.BDClasse = 0 Then
                    .SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                ElseIf HSIS.BDClasse = 1 Then
                    .SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or _
                       HSIS.BDClasse = 4 Then
                    .SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                Else
                    .SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                End If
            Else
                .SqlOrdCod = "ORDER BY Codcargo ASC"
            End If
            .SqlOrdAlfa = "ORDER BY Denominacao ASC"
            .Ativa()
        End With

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        ' Divides the form width by 15 to size the status bar control.
        stBar_Control.Width = CInt(Width / 15 - 1)

        CRTBAR1.CR_SetBarra("10222")

        lsUsrPrivInd = C_CES.C_Priv.GrupoAtiv

        With oClsCrg
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        lblCargoDenom.Caption = ""

        With PL1
            .DBConexao = HSIS.BDConexao
            .DBClasse = HSIS.BDClasse
        End With

        With grGrade
            .Cols = 4
            .Rows = CInt(grGrade.Height / 230)

            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1095
            .ColWidth(1) = 1095
            .ColWidth(2) = 1095
            ' The first three columns take 3 × 1095 = 3285 twips; the last column gets the width
            ' minus 3630, leaving 345 twips of margin.
            .ColWidth(3) = grGrade.Width - 3630

            .Row = 0
            .Col = 0
            .Text = "Classe"
            .Col = 1
            .Text = "Pontos"
            .Col = 2
            .Text = "Cargo"
            .Col = 3
            .Text = "Denominação"
        End With

    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        On Error Resume Next

        ' Only when the save button is active, and the user answers Yes, is the close cancelled
        ' and a save clicked; otherwise the form closes.
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.tbGrava) Then
            If Not CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Exit Sub
            End If
            Cancel = True
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbGrava)
        Else
            Exit Sub
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        oClsCrg = Nothing

    End Sub

    Private Sub grGrade_Click() Handles grGrade.Click

        With grGrade
            .Col = 0
            ' An empty class cell, such as the blank separator row, clears the edit area through
            ' the Limpar button instead of selecting.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbLimpar)
                Exit Sub
            End If
            sCodClasse = .Text
            sClasseGrade = .Text
            .Col = 2
            sCodCargo = .Text
            .Col = 3
            lblCargoDenom.Caption = .Text
        End With

        frEdicao.Caption = "Selecionado"
        CRTBAR1.CR_SetBarra("20121")

        ' Syncs the combo with the clicked class; ColSel 3 then highlights the whole row.
        sSetClasse()

        lblCargo.Caption = sCodCargo

        With grGrade
            .Col = 0
            .ColSel = 3
        End With

    End Sub

    ''' <summary>
    ''' Runs when the picklist returns; only Status True applies the chosen position.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = True Then

            lblCargo.Caption = PL1.Retorno1
            With oClsCrg
                .CodEmpresa = P_EmpCargo
                .CodCargo = CStr(lblCargo.Caption)
            End With

            ' If a position may not belong to more than one group, CargoUnico = 1 rejects it with
            ' error 677, and the code label is cleared while the denomination label is left as it
            ' was.
            If Not C_CES.C_Opcoes.VincMultplGrupoCargo Then
                If oClsCrg.CargoUnico = 1 Then
                    CR77Lib.oErr.CR_ExibeErros(677, "", 16, "Crítica", 1)
                    lblCargo.Caption = ""
                Else
                    lblCargoDenom.Caption = PL1.Retorno2
                End If
            Else
                lblCargoDenom.Caption = PL1.Retorno2
            End If
        End If
        ' Resets the cursor that was set when the picklist opened.
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Dim iSeverity As Int16 = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Dispatches on the toolbar key; any runtime error goes to L5.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L5

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)

            Case "INCLUI"

                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.prInclui, 0) Then Exit Sub
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                cmdPlist.Enabled = True
                ' Clears the combo selection and both labels so a new link starts empty.
                cbClasses.ListIndex = -1
                lblCargo.Caption = ""
                lblCargoDenom.Caption = ""
                CRTBAR1.CR_SetBarra("20211")

                '-- Operações com controles sensíveis a codigo
            Case "EXCLUI"

                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.prExclui, 0) Then Exit Sub

                If CR77Lib.oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' Uses the class and position of the last clicked row; on success it writes an
                ' audit entry, clears the edit area and reloads the grid.
                With oClsCrg
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodClasse = sClasseGrade
                    .CodCargo = sCodCargo
                    .Exclui()
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Cargos do Grupo/Exclui" & _
                                "/Grupo: " & mCodGrupo & _
                                "/Cargo:" & sCodCargo)
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbLimpar)
                        sMostraGrid()
                    End If
                End With

            Case "SALVA"

                ' Saving checks the insert privilege, since this form only adds links.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.prInclui, 0) Then Exit Sub

                ' Requires a class from the combo and a position from the picklist before anything
                ' is sent.
                If cbClasses.ListIndex = -1 Then
                    CR77Lib.oErr.CR_ExibeErros(675, "", 16, "Crítica", 1)
                    cbClasses.SetFocus()
                    Exit Sub
                End If

                If Trim(lblCargo.Caption) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(446, "", 16, "Crítica", 1)
                    cmdPlist.SetFocus()
                    Exit Sub
                End If

                sCodClasse = cbClasses.Text
                sCodCargo = lblCargo.Caption

                With oClsCrg
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodClasse = sCodClasse

                    .CodCargo = CStr(lblCargo.Caption)

                    .BuscaChave()

                    .Salva(1)
                    ' A Retorno above 2 is shown as the error code. 0 means success, with audit
                    ' and reload. 1 or 2 end with no message and no refresh.
                    If .Retorno > 2 Then
                        CR77Lib.oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                        Exit Sub
                    End If

                    If .Retorno = 0 Then

                        CR77Lib.oAudit.CR_Registra("Cargos do Grupo/Inclui" & _
                            "/Grupo: " & mCodGrupo & _
                            "/Cargo:" & sCodCargo)

                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbLimpar)
                        sMostraGrid()

                    End If

                End With

            Case "CANCELA"
                ' Returns the edit area to its idle state and the toolbar to "10222", the same
                ' state as after a grid load.
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                cbClasses.ListIndex = -1
                cmdPlist.Enabled = False
                lblCargo.Caption = ""
                lblCargoDenom.Caption = ""
                CRTBAR1.CR_SetBarra("10222")

            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.prImprime, 0) Then Exit Sub

        End Select

        Exit Sub

L5:
        ' Shows the runtime error of any toolbar action and leaves the form as it is.
        Dim iSeverity As Int16 = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Operação", 0)
        Exit Sub

    End Sub

End Class
