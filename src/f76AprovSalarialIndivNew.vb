' Lists pending individual salary changes for the approver type chosen in the combo, lets the user
' approve, apply or delete the checked entries, and shows the salary, gratification, grade and
' remuneration history of the clicked employee. Form_Load connects the data objects, lays out the
' grids, fills the approver-type combo and calls sMostraGrid, which reads the pending entries from
' oLogAprNew into grCot2. Clicking column 0 of grCot2 checks a row, sets lCodPessoa for the
' history grids and enables either cmdAprova or cmdEfetiva, depending on the approver type and the
' variation percent. Both buttons read the person key from hidden column 11 and finish by
' reloading through sAtualizaGrids. oLogAprNew and oHistSal each hold one cursor that several
' routines reposition, so any reload must come after the action that used them.
Imports VBLibrary

Friend Class f76AprovSalarialIndivNew
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Salary history object shared by sMostraGridSL, sMostraGridGF and cmdEfetiva_Click. Each of
    ''' them sets CR_aCodPessoa or the full record before calling CR_MontaSet or
    ''' CR_AtualizaCargoSalario, so they must not interleave.
    ''' </summary>
    Dim oHistSal As New CRHstSal80.CRHistoricoSalarial
	Dim oTipoAprov As New o77TipoAprovador
	Dim oSalPes As New o76SalarioPessoa
	Dim oCargoClasse As New o76GrupoClasseCargo
    ''' <summary>
    ''' Approval log cursor shared by sMostraGrid, cmdAprova_Click, cmdEfetiva_Click and the delete
    ''' toolbar action. Each one repositions it, which is why the pending grid is rebuilt after
    ''' every change.
    ''' </summary>
    Dim oLogAprNew As New o76LogAprovSalNew

    Dim oHistComp As New o76HistoricoCompl
    Dim oHistGrad As New o76HistoricoGrade

    Dim iGeraHist As CRHstSal80.crEnumHSTipoRetorno
    ''' <summary>
    ''' Temporary holder for the level of the current pending entry, used only to test it against
    ''' Nothing while filling column 10.
    ''' </summary>
    Dim iNroNivel As Short

    ''' <summary>
    ''' Re-entrancy guard for sMostraGrid. DoEvents6 inside its read loop can let a combo click
    ''' start a second load, and this flag makes that nested call return at once.
    ''' </summary>
    Dim lfLoading As Boolean
    ''' <summary>
    ''' Person key of the last clicked grCot2 row, read from hidden column 11. The history grid
    ''' loaders query with it, so it must be set before they run.
    ''' </summary>
    Dim lCodPessoa As String = ""

    ''' <summary>
    ''' Matrícula of the last clicked row, or -1 when that cell was empty.
    ''' </summary>
    Dim iCodigo As Integer

    ''' <summary>
    ''' Changing the approver type rebuilds the pending list, because sMostraGrid filters by
    ''' cbTipoAprova.Text.
    ''' </summary>
    Private Sub cbTipoAprova_Click() Handles cbTipoAprova.Click

        sMostraGrid()
    End Sub

    ''' <summary>
    ''' For each checked row, records the current user's approval, looks up the next approver and
    ''' e-mails them, then writes the user name into the matching approver column. Ends by reloading
    ''' all grids and disabling the button until a row is checked again.
    ''' </summary>
    Private Sub cmdAprova_Click() Handles cmdAprova.Click
        On Error GoTo Erro

        Dim P As Short
        Dim P1 As Short
        Dim lUsuario As String = ""
        Dim lTipoAprovador As Short
        Dim lUsrApr As Integer
        Dim mCodLotacao As String = ""
        Dim iNroFilial As Short

        With grCot2

            ' Row 0 is the header. Rows with no data have an empty column 0, so they never match
            ' "X" and are skipped.
            For P = 1 To .Rows - 1
                ' P1 is cleared for each row and read back after EditaUsuarioAprovacao. From then
                ' on it is the approval level just recorded.
                P1 = 0

                .Row = P
                .Col = 0
                If .Text = "X" Then

                    ' Column 11 is hidden and holds the CodPessoa that sMostraGrid wrote. It is
                    ' the key passed to the approval call.
                    .Col = 11

                    With oLogAprNew

                        .EditaUsuarioAprovacao(VB6SpecialMethods.ByVal6(grCot2.Text), HSIS.UsrNome, P1)

                        ' Only a Retorno of 0 leads to the approver lookup, e-mail and audit
                        ' entry. On any other value those steps are skipped, but the Select below
                        ' still runs on P1.
                        If .Retorno = 0 Then

                            ' Prefixing "0" before converting to Short turns an empty filial into
                            ' 0 instead of a conversion error. For example, filial 3 becomes "03"
                            ' and then 3.
                            iNroFilial = CStr(0) & CStr(.NroFilial)

                            mCodLotacao = CR77Lib.oModObj.CR_fGetCodLotPessoa(.CodPessoa)

                            ' The next approver is one level above the one just recorded. For
                            ' example, P1 = 1 looks up an approver of type 2.
                            lTipoAprovador = P1 + 1

                            ' lUsuario receives the approver's user code through the ByRef
                            ' parameter. The function returns 0 when no approver matches, and that
                            ' 0 is still passed to the e-mail routine.
                            lUsrApr = BuscaCodPessoaAprovador(iNroFilial, mCodLotacao, lTipoAprovador, lUsuario)

                            lblAviso.Text = "Aguarde! Enviando e-mail..."
                            CR77Email.CR_s77EnviaEmail(My.Forms.MDICSB, lUsrApr, 0, 10)
                            lblAviso.Text = ""

                            ' The audit text carries the matrícula of the entry that oLogAprNew
                            ' currently holds.
                            CR77Lib.oAudit.CR_Registra("Salários/Manutenção Individual/Log Aprovação/Aprovação/Matrícula: " & .NroMatricula)

                        End If

                        ' Updates the visible approver column in place: level 1 writes column 12
                        ' and level 2 writes column 13. Any other P1 leaves the row unchanged.
                        Select Case P1

                            Case 1

                                grCot2.Col = 12
                                grCot2.Text = HSIS.UsrNome

                            Case 2

                                grCot2.Col = 13
                                grCot2.Text = HSIS.UsrNome

                        End Select

                    End With
                End If

            Next

            For P = 1 To .Rows - 1

                .Row = P
                .Col = 0

                If grCot2.Text = "X" Then

                    .Col = 12
                    Dim mLogin1 As String = .Text

                    .Col = 13
                    Dim mLogin2 As String = .Text

                    .Col = 14
                    Dim mLogin3 As String = .Text

                End If

            Next

        End With

        ' Rebuilds the pending list and clears the person key and detail boxes, so checks made
        ' before the action are lost.
        sAtualizaGrids()

        ' Stays disabled until grCot2_Click enables it again for a newly checked row.
        cmdAprova.Enabled = False

Sair:
        Exit Sub

Erro:
        P1 = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "cmdAprova_Click - Linha: " & Erl(), 0)
        Resume Sair

    End Sub

    ''' <summary>
    ''' Applies each checked pending change: it copies the log entry into the salary history, saves
    ''' it, audits it, then deletes the log entry. The loop stops at the first row whose Filial cell
    ''' is empty.
    ''' </summary>
    Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click
        On Error GoTo Erro

        Dim P As Short

        With grCot2

            For P = 1 To .Rows - 1

                .Row = P
                .Col = 0

                If .Text = "X" Then

                    .Col = 11

                    With oLogAprNew

                        ' Sets the key from hidden column 11, then loads that entry before its
                        ' fields are copied into oHistSal.
                        .CodPessoa = grCot2.Text

                        ' Resets the set counter before MontaSet(0) positions the log cursor on
                        ' this person's pending entry. sMostraGrid instead passes the selected
                        ' approver type.
                        .TotalSet = 0
                        .MontaSet(0)

                        ' Only a Retorno of 0 lets the change be applied. The salary history is
                        ' written before the approval log entry is deleted, so a failure in
                        ' CR_AtualizaCargoSalario leaves this pending entry and the remaining rows
                        ' untouched.
                        If .Retorno = 0 Then

                            ' Every field the history needs comes from the log entry just loaded.
                            ' Missing one here would save that field with whatever value oHistSal
                            ' held from an earlier record.
                            oHistSal.CR_aCodPessoa = .CodPessoa
                            oHistSal.CR_aDataAlteracao = .DataAlteracao
                            oHistSal.CR_aCodMotivo = .CodMotivo
                            oHistSal.CR_aCodEmpresaCargo = .CodEmpresaCargo
                            oHistSal.CR_aHSCodCargo = .CodCargo
                            oHistSal.CR_aHSDenominacao = .Denominacao
                            oHistSal.CR_aHSValorSalario = .ValorSalario
                            oHistSal.CR_aVariacaoPercentual = .VariacaoPercentual
                            oHistSal.CR_aHSCodGrupo = .CodGrupo
                            oHistSal.CR_aHSCodClasse = .CodClasse
                            oHistSal.CR_aHSCodTabela = .CodTabela
                            oHistSal.CR_aHSDataVigencia = .DataVigencia
                            oHistSal.CR_aHSNroNivel = .NroNivel
                            oHistSal.CR_aCodEmpresa = .CodEmpresa
                            oHistSal.CR_aNroFilial = .NroFilial
                            oHistSal.CR_aNroRegistro = .NroRegistro
                            oHistSal.CR_aNroMatricula = .NroMatricula
                            oHistSal.CR_AtualizaCargoSalario()
                            ' A failed save jumps straight to Sair, so the grids are not reloaded
                            ' and cmdEfetiva stays enabled for a retry.
                            If oHistSal.CR_oRetorno <> 0 Then GoTo Sair

                            CR77Lib.oAudit.CR_Registra("Salários/Manutenção Individual/Salários/Alteração/Matrícula: " & .NroMatricula)

                            ' Deletes the log entry only after the history save succeeded, so an
                            ' applied change no longer appears as pending.
                            .Exclui()

                            CR77Lib.oAudit.CR_Registra("Salários/Manutenção Individual/Log Aprovação/Exclusão/Matrícula: " & .NroMatricula)

                        End If

                    End With

                End If

                ' sMostraGrid sizes the grid larger than the data, so the first empty Filial cell
                ' marks the end of the filled rows. Unchecked rows are also tested here.
                grCot2.Col = 1
                If grCot2.Text = "" Then Exit For

            Next

        End With

        ' Reloads the pending list and clears the history grids, since the applied rows no longer
        ' exist in the log.
        sAtualizaGrids()
        cmdEfetiva.Enabled = False

Sair:
        ' Restores the default cursor on both the normal and the error path.
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro:
        P = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "cmdEfetiva_Click", 0)
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Resume Sair

    End Sub

    ''' <summary>
    ''' Prepares the screen: it connects each data object to the session database, shows the extra
    ''' tabs only for one customer ID, builds the five grids' headers and widths, fills the
    ''' approver-type combo and loads the first pending list.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Dim oX As VBLibrary.VB6MSFlexGrid
        Dim P As Short
        Dim sHelpContextID As String
        'Insere ID da tela (HelpContextID) em branco para não herdar de outra tela
        CR77Lib.setaHelpContextID(Me)

        ' Reuses the main MDI window's icon.
        Icon = CR77LibView.FMDI.Icon

        Top = 45
        Left = 45

        CRTBAR1.CR_SetBarra("002000000")

        lblAviso.Text = ""

        ' Effectuation starts disabled. Only grCot2_Click enables it, when a checked row does not
        ' need approval.
        cmdEfetiva.Enabled = False

        With oHistSal
            .CR_iBDClasse = HSIS.BDClasse
            .CR_iBDConexao = HSIS.BDConexao
            ' If the salary history object cannot start, the form closes before any grid is built.
            ' Nothing later in this routine runs.
            If Not .CR_Inicializa Then
                VB6Methods.Unload6(Me)
                Exit Sub
            End If
        End With

        With oSalPes
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        With oLogAprNew
            .BDConexao = HSIS.BDConexao
            .BDClasse = HSIS.BDClasse
        End With

        With oTipoAprov
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        ' The grade and remuneration objects are connected and tabs 2 and 3 are shown only for
        ' this CustomID. grCot2_Click and sAtualizaGrids load those grids under the same test.
        If HSIS.CustomID = "CST0007" Then

            With oHistComp

                .BD = HSIS.BDConexao
                .TipoBanco = HSIS.BDClasse

            End With

            With oHistGrad

                .BD = HSIS.BDConexao
                .TipoBanco = HSIS.BDClasse

            End With

            SSTab.TabVisible(2) = True
            SSTab.TabVisible(3) = True

        Else

            SSTab.TabVisible(2) = False
            SSTab.TabVisible(3) = False

        End If

        ' Pending-list grid. Columns 0 to 11 are shown and columns 12 to 17 carry approver names,
        ' log text, evaluation text and variation percent for the click handler.
        With grCot2
            .Cols = 18
            ' The row count comes from the control height. For example, a height of 2850 gives 10
            ' rows, header included.
            .Rows = grCot2.Height / 285
            .FixedCols = 0
            .FixedRows = 1
            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(10) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(11) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
            .FixedAlignment(12) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(13) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(14) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(15) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(16) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(17) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 300
            .ColWidth(1) = 800
            .ColWidth(2) = 1000
            .ColWidth(3) = 3200
            .ColWidth(4) = 1000
            .ColWidth(5) = 2300
            .ColWidth(6) = 1600
            .ColWidth(7) = 1100
            .ColWidth(8) = 900
            .ColWidth(9) = 900
            .ColWidth(10) = 800
            .ColWidth(11) = 800
            ' Columns 12 to 17 start hidden. The second width block below makes 12 and 13 visible
            ' again, while 14 to 17 stay at width 0.
            .ColWidth(12) = 0
            .ColWidth(13) = 0
            .ColWidth(14) = 0
            .ColWidth(15) = 0
            .ColWidth(16) = 0
            .ColWidth(17) = 0

            'seta cabeçalho
            .Row = 0
            .Col = 0
            .Text = "X"
            .Col = 1
            .Text = "Filial"
            .Col = 2
            .Text = "Matrícula"
            .Col = 3
            .Text = "Nome"
            .Col = 4
            .Text = "Data"
            .Col = 5
            .Text = "Cargo"
            .Col = 6
            .Text = "Motivo Salário"
            .Col = 7
            .Text = "Salário"
            .Col = 8
            .Text = "Grupo"
            .Col = 9
            .Text = "Classe"
            .Col = 10
            .Text = "Nível"
            .Col = 11
            .Text = "Cód Int"
            cmdAprova.Visible = True
            ' These widths replace the ones set above. The final layout is this block for columns
            ' 0 to 14, plus the zero widths of 15 to 17.
            .ColWidth(0) = 300
            .ColWidth(1) = 400
            .ColWidth(2) = 800
            .ColWidth(3) = 2430
            .ColWidth(4) = 1000
            .ColWidth(5) = 1550
            .ColWidth(6) = 1400
            .ColWidth(7) = 1100
            .ColWidth(8) = 800
            .ColWidth(9) = 800
            .ColWidth(10) = 650
            .ColWidth(11) = 650
            .ColWidth(12) = 1425
            .ColWidth(13) = 1425
            .ColWidth(14) = 0
            .Col = 12
            .Text = "Aprovador 1º"
            .Col = 13
            .Text = "Aprovador 2º"
            .Col = 14
            .Text = "Aprovador 3º"
        End With

        ' Repeats the salary history initialization. A failure here also closes the form before
        ' the history grids are laid out.
        With oHistSal
            .CR_iBDClasse = HSIS.BDClasse
            .CR_iBDConexao = HSIS.BDConexao
            If Not .CR_Inicializa Then
                VB6Methods.Unload6(Me)
                Exit Sub
            End If
        End With

        ' Salary history grid for the clicked employee, filled by sMostraGridSL with 12 columns
        ' from date to variation percent.
        With grCot
            .Cols = 12
            .Rows = grCot.Height / 230
            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(10) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(11) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

            .ColWidth(0) = 1125
            .ColWidth(1) = 625
            .ColWidth(2) = 2745
            .ColWidth(3) = 1000
            .ColWidth(4) = 3000
            .ColWidth(5) = 750
            .ColWidth(6) = 750
            .ColWidth(7) = 500
            .ColWidth(8) = 750
            .ColWidth(9) = 1075
            .ColWidth(10) = 1125
            .ColWidth(11) = 750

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
            .Text = "Var. %"

            ' oX is only an alias for grGrati, the gratification history grid filled by
            ' sMostraGridGF.
            oX = grGrati
            With oX
                .Cols = 9
                .Rows = grGrati.Height / 230
                .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                .ColWidth(0) = 1125
                .ColWidth(1) = 625
                .ColWidth(2) = 4000
                .ColWidth(3) = 750
                .ColWidth(4) = 3900
                .ColWidth(5) = 1125
                .ColWidth(6) = 750
                .ColWidth(7) = 1125
                .ColWidth(8) = 750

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

                ' Grade history grid, filled by sMostraGridGR. It is used only under the customer
                ' ID that shows its tab.
                With grGrade

                    .Cols = 3
                    .Rows = grGrade.Height / 230
                    .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .ColWidth(0) = 1125
                    .ColWidth(1) = 800
                    .ColWidth(2) = 800

                    .Row = 0
                    .Col = 0
                    .Text = "Data"
                    .Col = 1
                    .Text = "Código"
                    .Col = 2
                    .Text = "Condição"

                End With

                ' Remuneration complement grid, filled by sMostraGridRC under the same customer
                ' ID.
                With grRem

                    .Cols = 4
                    .Rows = grRem.Height / 230

                    .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .ColWidth(0) = 1125
                    .ColWidth(1) = 700
                    .ColWidth(2) = 2500
                    .ColWidth(3) = 1000

                    .Row = 0
                    .Col = 0
                    .Text = "Data"
                    .Col = 1
                    .Text = "Código"
                    .Col = 2
                    .Text = "Denominação"
                    .Col = 3
                    .Text = "Valor"

                End With

            End With

            ' The combo must be filled and a type selected before sMostraGrid, which reads
            ' cbTipoAprova.Text to pick the approvers and the log set.
            Call sCarregaTiposAprovador(cbTipoAprova)

            sMostraGrid()

        End With

    End Sub

    ''' <summary>
    ''' Releases the salary history object and clears the default form instance, so the next open
    ''' builds a new form. On Error Resume Next keeps a failed release from blocking the close.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        'Preencha com objetos instanciados como: .... = Nothing

        oHistSal = Nothing
        My.Forms.f76AprovSalarialIndivNew = Nothing


    End Sub

    ''' <summary>
    ''' Toolbar handler. "SAI" closes the form, and "EXCLUI" deletes the approval log entries of all
    ''' checked rows after a confirmation. Other keys do nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Erro

        Dim Y As Short

        Select Case Button.Key
            Case "SAI"

                VB6Methods.Unload6(Me)
                Exit Sub

            Case "EXCLUI"

                ' Answering No leaves every row untouched.
                If CR77Lib.oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub

                ' 11 is the hourglass cursor. Sair restores the default.
                MousePointer = 11

                With grCot2

                    For Y = 1 To .Rows - 1

                        .Row = Y
                        .Col = 0

                        If .Text = "X" Then

                            .Col = 11

                            With oLogAprNew

                                ' Deletes by the person key in hidden column 11, without loading
                                ' the entry first as cmdEfetiva does.
                                .CodPessoa = grCot2.Text
                                .Exclui()

                                ' The audit line is written only when the delete reports success.
                                ' Failed rows are passed over silently and the loop goes on.
                                If .Retorno = 0 Then CR77Lib.oAudit.CR_Registra("Salários/Manutenção Individual/Log Aprovação/Exclusão/Matrícula: " & .NroMatricula)

                            End With

                        End If

                    Next

                End With

                ' Only the pending list is rebuilt. Unlike sAtualizaGrids, the history grids and
                ' detail boxes keep the last clicked employee.
                sMostraGrid()

        End Select

Sair:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro:
        Y = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Atualização", 0)
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Resume Sair

    End Sub

    ''' <summary>
    ''' Handles a click on the check column: it toggles the row, loads its history and detail text,
    ''' then enables Approve or Effectuate. Approve or Effectuate is chosen by approver type and
    ''' variation percent, so checked rows needing approval and rows ready to apply are never mixed.
    ''' </summary>
    Private Sub grCot2_Click() Handles grCot2.Click

        With grCot2

            ' Clicks on any column other than 0 are ignored.
            Select Case .Col

                Case 0

                    Dim pNroParEmp1 As String = ""
                    Dim pNroParEmp As String = ""
                    Dim pNomeFuncionario As String = ""
                    Dim lVarPct As Double
                    Dim oFilial As String = ""

                    .Col = 1

                    ' Rows with an empty Filial cell are filler rows with no entry, so nothing
                    ' happens.
                    If .Text <> "" Then

                        Dim oRow As Short

                        .Col = 0

                        ' A second click unchecks the row and disables both buttons, even if other
                        ' rows are still checked.
                        If .Text = "X" Then
                            .Text = ""
                            cmdAprova.Enabled = False
                            cmdEfetiva.Enabled = False
                        Else
                            .Text = "X"
                        End If


                        With grCot2

                            .Col = 2
                            .Row = .RowSel

                            ' An empty matrícula sets iCodigo to -1 and leaves lCodPessoa holding
                            ' the value from the previous click.
                            If .Text = "" Then
                                iCodigo = -1
                                .ColSel = 1
                            Else
                                iCodigo = .Text

                                ' The person key must be set before the history loaders below,
                                ' which all query by lCodPessoa.
                                .Col = 11
                                lCodPessoa = grCot2.Text
                                grCot2.Col = 2
                            End If

                            .Col = 3
                            pNomeFuncionario = grCot2.Text
                            Frame1.Caption = "Histórico Salarial de " & pNomeFuncionario

                            ' Both loaders use the same oHistSal cursor one after the other:
                            ' salary changes first, then gratifications.
                            sMostraGridSL()
                            sMostraGridGF()

                            ' Columns 15 and 16 hold the log and evaluation text that sMostraGrid
                            ' concatenated, copied into the read-only detail boxes.
                            .Col = 15
                            pNroParEmp1 = .Text
                            txLogPess.Text = ""
                            txLogPess.Text = pNroParEmp1

                            .Col = 16
                            pNroParEmp = .Text
                            txAvalDesemp.Text = ""
                            txAvalDesemp.Text = pNroParEmp

                            If HSIS.CustomID = "CST0007" Then

                                sMostraGridGR()

                                sMostraGridRC()

                            End If

                            ' Extends the selection to the last column so the whole clicked row is
                            ' highlighted.
                            .ColSel = .Cols - 1

                        End With

                        ' Saves the clicked row, because the approver checks below set .Row back
                        ' to it.
                        oRow = grCot2.RowSel

                        .Col = 0

                        If .Text = "X" Then

                            ' cbTipoAprova.Text must hold a number, or CDbl raises an error that
                            ' this handler does not catch. Type 1 always goes to approval.
                            If CDbl(cbTipoAprova.Text) = 1 Then

                                cmdAprova.Enabled = True

                                .Row = oRow

                                .Col = 12
                                'Verifica se já houve aprovação
                                Dim mLogin1 As String = .Text
                                .Col = 13
                                Dim mLogin2 As String = .Text
                                .Col = 14
                                Dim mLogin3 As String = .Text
                                If Trim(mLogin1) = "" Then

                                End If

                            Else

                                ' Column 17 holds the entry's VariacaoPercentual written by
                                ' sMostraGrid.
                                .Col = 17

                                lVarPct = .Text

                                ' Type 2 entries above 25 percent go to approval, and all other
                                ' non-type-1 entries go to effectuation. For example, type 2 with
                                ' 30 percent enables Approve, while 10 percent enables Effectuate.
                                If CDbl(cbTipoAprova.Text) = 2 And lVarPct > 25 Then

                                    .Col = 3

                                    oFilial = .Text

                                    VB6Methods.MsgBox6("O percentual de variação de salário do funcionário " & oFilial & " ultrapassou os 25% e deverá ser efetivado por outro Aprovador." & vbCrLf, MsgBoxStyle.Critical, "Aviso")

                                    ' An enabled Effectuate means another checked row is waiting
                                    ' to be applied, so this row is unchecked and the handler
                                    ' stops.
                                    If cmdEfetiva.Enabled = True Then

                                        VB6Methods.MsgBox6("Será necessário Efetivar ou Excluir os outros registros selecionados antes de aprová-lo." & vbCrLf, MsgBoxStyle.Critical, "Aviso")

                                        .Col = 0
                                        .Text = ""

                                        Exit Sub

                                    Else

                                        cmdAprova.Enabled = True

                                        .Row = oRow

                                        .Col = 12

                                        'Verifica se já houve aprovação
                                        Dim mLogin1 As String = .Text
                                        .Col = 13
                                        Dim mLogin2 As String = .Text
                                        .Col = 14
                                        Dim mLogin3 As String = .Text
                                        If Trim(mLogin2) = "" Then

                                        End If

                                    End If

                                Else

                                    ' An enabled Approve means another checked row needs approval,
                                    ' so this row is unchecked rather than mixing the two actions.
                                    If cmdAprova.Enabled = True Then

                                        VB6Methods.MsgBox6("Primeiro aprove ou exclua os outros registros selecionados." & vbCrLf, MsgBoxStyle.Critical, "Aviso")

                                        grCot2.Col = 0
                                        grCot2.Text = ""

                                        Exit Sub

                                    Else

                                        ' Only effectuation applies to this row, so Approve is
                                        ' switched off.
                                        cmdAprova.Enabled = False
                                        cmdEfetiva.Enabled = True

                                    End If

                                End If

                            End If

                        End If

                        ' Puts the current column back on the check column for the next click.
                        .Col = 0

                    End If

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the pending list and resets the employee detail area after an approve or effectuate
    ''' action.
    ''' </summary>
    Private Sub sAtualizaGrids()

        sMostraGrid()

        ' Assigning 0 to the String field stores "0", which the history loaders below then query
        ' with.
        lCodPessoa = 0

        sMostraGridSL()

        sMostraGridGF()

        If HSIS.CustomID = "CST0007" Then

            sMostraGridGR()
            sMostraGridRC()

        End If


        txLogPess.Text = ""
        txAvalDesemp.Text = ""

    End Sub

    ''' <summary>
    ''' Fills grCot2 with the pending log entries for the selected approver type. A row is kept only
    ''' when an approver of that type exists for the entry's filial and lotação, and the
    ''' user-validation checks below do not hide it. On Error Resume Next makes any failing line be
    ''' skipped rather than abort the load.
    ''' </summary>
    Private Sub sMostraGrid()
        On Error Resume Next

        Dim mCodDiretoria As String
        Dim lCodPesPar As String

        Dim oAprovador As New o77TipoAprovador
        Dim aAprovador As New Collection

        ' Returns at once if a load is already running. DoEvents6 in the loop below can raise
        ' events that call back into this routine.
        If lfLoading Then Exit Sub

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        lfLoading = True

        With grCot2

            ' Dropping to one row clears all data rows. Resizing to height divided by 235 then
            ' restores the empty filler rows.
            .Rows = 1
            .Rows = .Height / 235

        End With

        Dim lCodPesPri As Boolean
        Dim i As Short
        Dim lMostraPayList As Boolean

        With oLogAprNew

            ' Resets the set counter before MontaSet opens the log set for the selected type.
            .TotalSet = -1
            ' The approver list for this type is loaded once, then scanned for every log entry.
            aAprovador = oTipoAprov.CarregaAprovador(cbTipoAprova.Text, True)
            .MontaSet(Val(cbTipoAprova.Text))

            ' With no pending entries, effectuation is disabled and the toolbar is reset, leaving
            ' only the empty grid.
            If .Retorno <> 0 Then

                cmdEfetiva.Enabled = False
                CRTBAR1.CR_SetBarra("002000")

            Else

                i = 1

                While .Retorno = 0

                    ' The flag is reset once per entry, not once per approver. When several
                    ' approvers match, the last one evaluated decides whether the row is shown.
                    lCodPesPri = False

                    For Each oAprovador In aAprovador

                        If oAprovador.NroFilial = .NroFilial Then

                            ' The lotação is looked up from the entry's person, so the approver
                            ' must serve the same filial and lotação as the employee.
                            If oAprovador.CodLotacao = CR77Lib.oModObj.CR_fGetCodLotPessoa(.CodPessoa) Then

                                lCodPesPri = True

                                ' When the first validation holds, the entry is hidden and moved
                                ' on to the next approval user.
                                If (.fValidaUsuario1(VB6SpecialMethods.ByVal6(.CodPessoa))) Then

                                    lCodPesPri = False
                                    .ProximoUsuarioAprovacao(VB6SpecialMethods.ByVal6(.CodPessoa))

                                End If

                                ' When the second validation holds, the entry is hidden unless
                                ' ProximoUsuarioAprovacao2 leaves a non-empty second approver. In
                                ' that case the row is shown again.
                                If (.fValidaUsuario2(VB6SpecialMethods.ByVal6(.CodPessoa), CR77Lib.oModObj.CR_fGetCodLotPessoa(.CodPessoa))) Then

                                    lCodPesPri = False
                                    .ProximoUsuarioAprovacao2(VB6SpecialMethods.ByVal6(.CodPessoa))

                                    If .UsuarioAprovador02 <> "" Then

                                        lCodPesPri = True

                                    End If

                                End If

                            End If

                        End If

                    Next
                    ' Writes the entry into row i. Column alignments are set again for each row,
                    ' and the last setting per column applies.
                    If lCodPesPri = True Then

                        grCot2.Row = i

                        grCot2.Col = 0

                        grCot2.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                        grCot2.Col = 1

                        grCot2.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        ' Filial right-justified to width 4.
                        grCot2.Text = CR77Lib.oLib.CR_fAjustaDireita(.NroFilial, 4, "")

                        grCot2.Col = 2

                        grCot2.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        grCot2.Text = .NroMatricula

                        grCot2.Col = 3

                        grCot2.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        grCot2.Text = CR77Lib.oModObj.CR_fGetNomePessoa(.CodPessoa)

                        grCot2.Col = 4

                        grCot2.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        grCot2.Text = .DataAlteracao

                        grCot2.Col = 5

                        grCot2.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        ' Cargo is shown as code, dash, denomination, for example "120-Analista".
                        grCot2.Text = CStr(.CodCargo) & "-" & .Denominacao

                        grCot2.Col = 6

                        grCot2.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        ' Motivo is shown as code, dash, description, where the description is
                        ' looked up under the "HSTSALAR" group.
                        grCot2.Text = CStr(.CodMotivo) & "-" & CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", VB6SpecialMethods.ByVal6(.CodMotivo))

                        grCot2.Col = 7

                        grCot2.ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        ' Salary grouped in thousands with two decimals, for example 1234.5 shown
                        ' as 1,234.50 under the session's separators.
                        grCot2.Text = VB6Methods.Format6(.ValorSalario, "#,##0.00", 0, 0)

                        grCot2.Col = 8

                        grCot2.ColAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        grCot2.Text = .CodGrupo

                        grCot2.Col = 9

                        grCot2.ColAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        grCot2.Text = .CodClasse

                        grCot2.Col = 10

                        grCot2.ColAlignment(10) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                        iNroNivel = .NroNivel

                        ' Nothing is 0 for a Short, so a level of 0 is shown as a blank cell
                        ' rather than "0".
                        If iNroNivel <> Nothing Then

                            grCot2.Text = .NroNivel

                        Else

                            grCot2.Text = ""

                        End If

                        ' Columns 11 to 17 feed later actions: 11 is the key for approve,
                        ' effectuate and delete, 12 to 14 are approver names, 15 and 16 are the
                        ' detail text and 17 is the variation that grCot2_Click tests.
                        grCot2.Col = 11
                        grCot2.Text = .CodPessoa

                        grCot2.Col = 12
                        grCot2.Text = .UsuarioAprovador01
                        grCot2.Col = 13
                        grCot2.Text = .UsuarioAprovador02
                        grCot2.Col = 14
                        grCot2.Text = .UsuarioAprovador03
                        grCot2.Col = 15
                        ' The four stored parts are joined without separators into one text for
                        ' the detail box.
                        grCot2.Text = .LogPessoal0 & .LogPessoal1 & .LogPessoal2 & .LogPessoal3
                        grCot2.Col = 16
                        grCot2.Text = .AvalDesemp0 & .AvalDesemp1 & .AvalDesemp2 & .AvalDesemp3
                        grCot2.Col = 17
                        grCot2.Text = .VariacaoPercentual

                        i += 1

                        ' Adds a row whenever the next index passes the last one. For example, i =
                        ' 10 in a 10-row grid raises Rows to 11.
                        If i > grCot2.Rows - 1 Then grCot2.Rows = i + 1

                    End If

                    ' Moves to the next log entry. The loop ends when Retorno becomes non-zero.
                    .LeProximo()

                    ' Keeps the window responsive during long loads. This is why lfLoading guards
                    ' against re-entry.
                    VB6Methods.DoEvents6()

                End While

            End If

        End With

        ' Clears the guard so the next combo change or reload can run.
        lfLoading = False

        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Fills grCot with the salary history of lCodPessoa. Normally one pass lists every record.
    ''' Under the customer ID tested below, two passes list records from the cutoff date onward
    ''' first, then earlier ones.
    ''' </summary>
    Private Sub sMostraGridSL()
        On Error GoTo Erro

        Dim lOK As Boolean
        Dim lSet As Short
        Dim X As Short
        Dim lAno As Short

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With grCot

            ' Painting is suspended while rows are written. Sair turns it back on on both paths.
            .Redraw = False
            .Rows = 1
            .Rows = .Height / 230

            ' lSet is not reset between passes, so the second pass appends below the first.
            lSet = 1

            For lAno = 1 To 2

                With oHistSal
                    .CR_aCodPessoa = lCodPessoa

                    ' The other customer ID opens the set in virtual mode. All others use the
                    ' new-record mode.
                    If HSIS.CustomID <> "CST0004DESATIVADO" Then
                        .CR_MontaSet(CRHstSal80.crEnumHSSelectSet.crHSSTodas, CRHstSal80.crEnumHSModoSet.crHSNovoRegistro)
                    Else
                        .CR_MontaSet(CRHstSal80.crEnumHSSelectSet.crHSSTodas, CRHstSal80.crEnumHSModoSet.crHSInicializaVirtual)
                    End If

                    Do While .CR_oRetorno = 0

                        'CUSTOMIZAÇÃO
                        If HSIS.CustomID = "CST0004DESATIVADO" Then

                            ' Pass 2 keeps records dated before the cutoff, and pass 1 keeps those
                            ' on or after it.
                            If lAno = 2 Then

                                ' DateDiff6 is positive when the alteration date is earlier than
                                ' the cutoff. For example, an alteration 10 days before it gives
                                ' 10.
                                If VB6VariantMethods.DateDiff6("d", .CR_aDataAlteracao, VB6Methods.CDate6(VB6Methods.Format6("01/07/1994", "dd/mm/yyyy", 0, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then

                                    lOK = True

                                Else

                                    lOK = False

                                End If


                            Else

                                If VB6VariantMethods.DateDiff6("d", .CR_aDataAlteracao, VB6Methods.CDate6(VB6Methods.Format6("01/07/1994", "dd/mm/yyyy", 0, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then

                                    lOK = False

                                Else
                                    lOK = True

                                End If

                            End If

                        Else
                            'FIM CUSTOMIZAÇÃO
                            lOK = True
                        End If


                        ' Unfiltered records, and records kept by the pass filter, are written to
                        ' row lSet.
                        If lOK Then

                            grCot.Row = lSet

                            grCot.Col = 0

                            grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)

                            grCot.Col = 1

                            grCot.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = .CR_aCodMotivo

                            grCot.Col = 2

                            grCot.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                            grCot.Text = CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(.CR_aCodMotivo))

                            grCot.Col = 3

                            grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = .CR_aHSCodCargo

                            grCot.Col = 4

                            grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                            grCot.Text = .CR_aHSDenominacao

                            grCot.Col = 5

                            grCot.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = .CR_aHSCodGrupo

                            grCot.Col = 6

                            grCot.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = .CR_aHSCodClasse

                            grCot.Col = 7

                            grCot.ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                            ' A level of 0 compares equal to Nothing and is shown blank.
                            If .CR_aHSNroNivel = Nothing Then

                                grCot.Text = ""

                            Else

                                grCot.Text = .CR_aHSNroNivel

                            End If

                            grCot.Col = 8

                            grCot.ColAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = .CR_aHSCodTabela

                            grCot.Col = 9

                            grCot.ColAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = VB6Methods.Format6(.CR_aHSDataVigencia, "dd/mm/yyyy", 0, 0)

                            grCot.Col = 10

                            grCot.ColAlignment(10) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                            grCot.Text = VB6Methods.Format6(.CR_aHSValorSalario, "#,##0.00", 0, 0)

                            grCot.Col = 11

                            grCot.ColAlignment(11) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                            grCot.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00", 0, 0)

                            lSet += 1

                            ' Grows the grid by one row when lSet passes its last row.
                            If lSet > grCot.Rows - 1 Then grCot.Rows = lSet + 1

                        End If

                        ' Advances within the same set type used to open it.
                        .CR_LeProximo(CRHstSal80.crEnumHSSelectSet.crHSSTodas)

                        VB6Methods.DoEvents6()

                    Loop

                End With
                ' Only the customer ID with the date split gets a second pass.
                If HSIS.CustomID <> "CST0004DESATIVADO" Then Exit For

            Next

    End With

' Reached on both success and error, so painting and the cursor are always restored.
Sair:
        grCot.Redraw = True
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro:
        X = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Sair
    End Sub

    ''' <summary>
    ''' Fills the grade history of lCodPessoa into grGrade, one row per record with date, type and
    ''' condition.
    ''' </summary>
    Private Sub sMostraGridGR()
        On Error GoTo Erro

        Dim lIndice As Short
        Dim n As Short

        MousePointer = 11

        grGrade.Enabled = True

        ' Clears the grid before refilling, so a person with no records leaves it empty.
        CRObsoletas.CR_sLimpaGrid(grGrade)

        With oHistGrad

            .CodPessoa = lCodPessoa
            ' TotalSet is set before MontaSet, and the loop runs while Retorno is 0.
            .TotalSet = True
            .MontaSet()

            lIndice = 1

            While .Retorno = 0

                grGrade.Row = lIndice
                grGrade.Col = 0
                grGrade.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grGrade.Text = VB6Methods.Format6(.DataAlteracao, "dd/mm/yyyy", 0, 0)

                grGrade.Col = 1
                grGrade.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grGrade.Text = .TipoAlteracao

                grGrade.Col = 2
                grGrade.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grGrade.Text = .Condicao

                lIndice += 1

                ' Adds a row when lIndice passes the last one.
                If lIndice > grGrade.Rows - 1 Then grGrade.Rows = lIndice + 1

                .LeProximo()
            End While

        End With

        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro:
        ' When CR_TrataErros returns 5, Resume Next skips the failing statement and filling
        ' continues. Any other result restores the cursor and leaves the grid as filled so far.
        n = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")

        If n = 5 Then

            Resume Next

        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault


    End Sub

    ''' <summary>
    ''' Fills the remuneration complement history of lCodPessoa into grRem, one row per record with
    ''' date, type, denomination and formatted value.
    ''' </summary>
    Private Sub sMostraGridRC()
        On Error GoTo Erro

        Dim lIndice As Short
        Dim n As Short

        MousePointer = 11

        grRem.Enabled = True

        ' Clears old rows first, so an empty result leaves the grid blank.
        CRObsoletas.CR_sLimpaGrid(grRem)

        With oHistComp

            .CodPessoa = lCodPessoa
            .TotalSet = True
            .MontaSet()

            lIndice = 1

            While .Retorno = 0

                grRem.Row = lIndice
                grRem.Col = 0
                grRem.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grRem.Text = VB6Methods.Format6(.DataAlteracao, "dd/mm/yyyy", 0, 0)

                grRem.Col = 1
                grRem.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grRem.Text = .TipoAlteracao

                grRem.Col = 2
                grRem.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grRem.Text = .Denominacao

                grRem.Col = 3
                grRem.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                ' Value grouped with two decimals, as in the salary columns.
                grRem.Text = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)

                lIndice += 1

                If lIndice > grRem.Rows - 1 Then grRem.Rows = lIndice + 1

                .LeProximo()
            End While

        End With

        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro:
        ' Same recovery as sMostraGridGR: result 5 resumes at the next statement, and any other
        ' result stops filling.
        n = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")

        If n = 5 Then

            Resume Next

        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault


    End Sub

    ''' <summary>
    ''' Fills grGrati with the gratification history of lCodPessoa. It uses the same oHistSal cursor
    ''' as sMostraGridSL, so it reopens the set with the gratification selector.
    ''' </summary>
    Private Sub sMostraGridGF()
        On Error GoTo Erro

        Dim X As Short
        Dim lSet As Short

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With grGrati

            ' One row clears the data, and the height-based count restores filler rows.
            .Rows = 1
            .Rows = .Height / 235

            With oHistSal
                .CR_aCodPessoa = lCodPessoa
                ' Opening the gratification set replaces whatever salary set oHistSal held.
                .CR_MontaSet(CRHstSal80.crEnumHSSelectSet.crHSSGratificacoes, CRHstSal80.crEnumHSModoSet.crHSInicializaVirtual)

                lSet = 1

                Do While .CR_oRetorno = 0

                    grGrati.Row = lSet
                    grGrati.Col = 0
                    grGrati.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    grGrati.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)

                    grGrati.Col = 1
                    grGrati.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    grGrati.Text = .CR_aCodMotivo

                    grGrati.Col = 2
                    grGrati.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grGrati.Text = CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(.CR_aCodMotivo))

                    grGrati.Col = 3
                    grGrati.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    grGrati.Text = .CR_aHGCodGratificacao

                    grGrati.Col = 4
                    grGrati.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grGrati.Text = .CR_aHGDenominacao

                    grGrati.Col = 5
                    grGrati.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                    grGrati.Text = VB6Methods.Format6(.CR_aHGValorGratificacao, "#,##0.00", 0, 0)

                    grGrati.Col = 6
                    grGrati.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    grGrati.Text = .CR_aHGCodTabela

                    grGrati.Col = 7
                    grGrati.ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    grGrati.Text = VB6Methods.Format6(.CR_aHGDataVigencia, "dd/mm/yyyy", 0, 0)

                    grGrati.Col = 8
                    grGrati.ColAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                    grGrati.Text = VB6Methods.Format6(.CR_aHGVariacaoPercentual, "#,##0.00", 0, 0)

                    lSet += 1

                    ' Grows the grid when lSet passes the last row.
                    If lSet > grGrati.Rows - 1 Then grGrati.Rows = lSet + 1

                    ' The read selector must match the one MontaSet used.
                    .CR_LeProximo(CRHstSal80.crEnumHSSelectSet.crHSSGratificacoes)

                    VB6Methods.DoEvents6()

                Loop

            End With

        End With

Sair:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro:
        X = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Grade de Gratificações", 0)
        Resume Sair

    End Sub

    ''' <summary>
    ''' Loads the approver types into the given combo and selects the first one. sMostraGrid depends
    ''' on that selection.
    ''' </summary>
    Private Sub sCarregaTiposAprovador(ByRef pCombo As VBLibrary.VB6ComboBox)

        Dim oQtdeItens As New Collection
        Dim i As Short

        oQtdeItens = oTipoAprov.fCarregaTiposAprovador()

        ' The collection is 1-based, so items are appended from index 1 to Count.
        For i = 1 To oQtdeItens.Count

            pCombo.AddItem(oQtdeItens(i), -1)

        Next

        ' An empty collection leaves no selection and an empty combo text.
        If pCombo.ListCount > 0 Then

            pCombo.ListIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Returns the person code of the operator assigned as approver for the company, filial,
    ''' lotação and approver type given. It also returns that person's user code through
    ''' pCodUsuario. It returns 0 and an empty user code when nothing matches.
    ''' </summary>
    Public Function BuscaCodPessoaAprovador(ByRef PNroFilial As Short, ByRef pCodLotacao As String, ByRef pTipoAprovador As Short, ByRef pCodUsuario As String) As Integer
        On Error GoTo Erro
        Dim rs As ADODB.Recordset
        Dim vSql As String
        Dim X As Short

        vSql = "SELECT pesCodPessoa, CodUsuario "

        ' Set to 0 before the query runs, so any exit, including the error path, returns 0 unless
        ' a row was read.
        BuscaCodPessoaAprovador = 0
        vSql = vSql & " FROM PESSOA_PESS, CES_TIPO_APROVADOR"
        vSql = vSql & " WHERE "
        vSql = vSql & " pesUserID = CodUsuario "
        ' String values are quoted with single quotes doubled. For example, O'Neil becomes
        ' 'O''Neil'.
        vSql = vSql & " AND CodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        ' Filial and type are Short parameters, so they are concatenated as plain numbers.
        vSql = vSql & " AND NroFilial = " & PNroFilial
        vSql = vSql & " AND CodLotacao = '" & Replace(pCodLotacao, "'", "''") & "'"
        vSql = vSql & " AND TipoAprovador = " & pTipoAprovador
        vSql = vSql & " AND pesLogin = 'OPERADOR'"

        ' Only the first returned row is used when several approvers match.
        rs = HSIS.BDConexao.Execute(vSql, , 0)
        ' Cleared before reading, so callers get an empty code when no row is found.
        pCodUsuario = ""
        If Not rs.EOF Then
            ' Prefixing 0 before the implicit conversion turns an empty value into 0. For example,
            ' 57 becomes "057" and then 57.
            BuscaCodPessoaAprovador = 0 & rs.Fields("pesCodPessoa").Value
            pCodUsuario = "" & rs.Fields("CodUsuario").Value
        End If
        rs.Close()

Sair:
        Exit Function

Erro:
        ' The error is shown and the function exits through Sair with its current value.
        X = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: EditaUsuarioAprovacao", 0)
        Resume Sair
        Resume
    End Function

    Private Sub CRTBAR1_Click() Handles CRTBAR1.Click

    End Sub
End Class
