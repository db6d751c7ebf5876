' Lists pending individual salary-change log records in grid grCot and lets the user mark rows in
' column 0. For the marked rows it records approvals, applies the change to the salary history
' through oHistSal, or deletes the log record. sMostraGrid fills the grid from oLogApr by calling
' MontaSet and then LeProximo until Retorno is nonzero, and each action handler calls it again
' afterwards to rebuild the grid. Every row carries its CodPessoa in column 11, while columns 12
' and 13 hold the two approvers, which are shown and enforced only when HSIS.CustomID is
' "CST0013". Form_Load must run first, because it gives oHistSal, oSalPes and oLogApr their
' database settings before the first fill.
Partial Class f76AprovSalarialIndiv
#Region "Variaveis Locais"
	''' <summary>
	''' Receives the logged change field by field before CR_AtualizaCargoSalario runs. Form_Load
	''' unloads the form if its CR_Inicializa returns False.
	''' </summary>
	Private oHistSal As New CRHstSal80.CRHistoricoSalarial
	Private oSalPes As New o76SalarioPessoa
	Private oCargoClasse As New o76GrupoClasseCargo
	''' <summary>
	''' Feeds the grid and serves every approve, apply and delete call. Its current-record fields
	''' such as NroMatricula and CodPessoa are read right after the call that loads them, so the
	''' order of calls matters.
	''' </summary>
	Private oLogApr As New o76LogAprovSal

	Private iGeraHist As CRHstSal80.crEnumHSTipoRetorno
	''' <summary>
	''' Level of the record being written to the grid; a level of 0 is shown as an empty cell in
	''' column 10.
	''' </summary>
	Private iNroNivel As Short
    ''' <summary>
    ''' Set True while sMostraGrid is filling the grid and back to False when it finishes.
    ''' </summary>
    Private lfLoading As Boolean
#End Region
#Region "Construtor"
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
#End Region
#Region "BARRAS"
    ''' <summary>
    ''' Adds the logged-in user as an approver on each marked row. EditaUsuarioAprovacao gets the
    ''' CodPessoa from column 11 and sets iRet to 1 when the first approver slot was filled, 2 for
    ''' the second, or 3 when this user had already approved. The grid is updated in place and is
    ''' not reloaded.
    ''' </summary>
    Private Sub cmdAprova_Click() Handles cmdAprova.Click
        On Error GoTo TrataErro
        Dim ii As Short, iRet as Short
        Dim sAprov01 As String = ""
        Dim sAprov02 As String = ""
        Dim sUsu As String = ""
        With grCot
            For ii = 1 To .Rows - 1
                ' Reset for each row so that a call which does not set iRet matches no case,
                ' instead of repeating the previous row's outcome.
                iRet = 0
                .Row = ii
                .Col = 0
                If .Text = "X" Then
                    .Col = 11
                    With oLogApr
                        .EditaUsuarioAprovacao(VBLibrary.VB6SpecialMethods.ByVal6(grCot.Text), HSIS.UsrNome, iRet)
                        If .Retorno = 0 Then
                            Call oAudit.CR_Registra("Salários/Manutenção Individual/Log Aprovação/Aprovação/Matrícula: " & .NroMatricula)
                        End If
                        Select Case iRet
                            Case 1
                                grCot.Col = 12
                                grCot.Text = HSIS.UsrNome & ""
                            Case 2
                                grCot.Col = 13
                                grCot.Text = HSIS.UsrNome & ""
                            Case 3
                                grCot.Col = 2
                                ' Here columns 2 and 3 hold matrícula and name, so sAprov01 and
                                ' sAprov02 carry those values into the message, not approver
                                ' names.
                                sAprov01 = grCot.Text
                                grCot.Col = 3
                                sAprov02 = grCot.Text
                                VBLibrary.VB6Methods.MsgBox6("Matrícula: " & sAprov01 & " - " & sAprov02 & vbCrLf & "Este Usuário logado já aprovou anteriormente a manutenção deste colaborador." & vbCrLf, _
                                MsgBoxStyle.Critical, _
                                "Crítica")
                        End Select
                    End With
                End If
            Next ii

            ' cmdEfetiva is enabled as soon as any marked row has both approvers, when the user may
            ' apply salary changes. This loop never disables it.
            For ii = 1 To .Rows - 1
                .Row = ii
                .Col = 0
                If grCot.Text = "X" Then
                    .Col = 12
                    sAprov01 = .Text
                    .Col = 13
                    sAprov02 = .Text
                    If Trim(sAprov01) <> "" And Trim(sAprov02) <> "" Then
                        If I_fAprAltSalIndv Then cmdEfetiva.Enabled = True
                        Exit For
                    End If
                End If
            Next ii
        End With
Err_Exit:
        Exit Sub
TrataErro:
        ' The error is reported through oErr with the handler name, then the sub exits; marked
        ' rows after the failing one are not processed.
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "cmdAprova_Click - Linha: " & Erl(), 0)
        Resume Err_Exit
    End Sub
    '
    Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click
        On Error GoTo TrataErro
        Dim ii As Short
        Dim iRet As Short
        Dim lOK As Boolean
        Dim sAprov02 As String = ""
        With grCot
            For ii = 1 To .Rows - 1
                .Row = ii
                .Col = 0
                If .Text = "X" Then
                    ' Each marked row starts out eligible; only CST0013 adds the two-approver
                    ' check, so for any other CustomID every marked row is applied.
                    sAprov02 = ""
                    lOK = True
                    Select Case HSIS.CustomID
                        Case "CST0013"
                            .Col = 12
                            Dim sAprov01 As String = .Text
                            .Col = 13
                            sAprov02 = .Text
                            If Trim(sAprov01) = "" Or Trim(sAprov02) = "" Then
                                lOK = False
                            End If
                    End Select
                    If lOK Then
                        .Col = 11
                        With oLogApr
                            ' Column 11 holds the CodPessoa that sMostraGrid wrote. MontaSet is
                            ' called with TotalSet 0 for this one person, unlike the full load
                            ' with -1 in sMostraGrid.
                            .CodPessoa = grCot.Text
                            .TotalSet = 0
                            .MontaSet()
                            ' Only a Retorno of 0 goes on to the history update.
                            If .Retorno = 0 Then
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
                                If oHistSal.CR_oRetorno = 0 Then
                                    Call oAudit.CR_Registra("Salários/Manutenção Individual/Salários/Alteração/Matrícula: " & .NroMatricula)
                                    ' Runs only after a successful history write, so the log entry
                                    ' is removed once its change has been stored.
                                    .Exclui()
                                    Call oAudit.CR_Registra("Salários/Manutenção Individual/Log Aprovação/Exclusão/Matrícula: " & .NroMatricula)
                                End If

                                If C_Opcoes.DataAltOriginal = True AndAlso oHistSal.CR_oRetorno = 0 Then
                                    ' With the DataAltOriginal option on, the log's
                                    ' DataAltOriginal is passed under the same person, date and
                                    ' motive that were used for the history update.
                                    iRet = oModObj.CR_f77HistSalGravaDataAltOriginal(.CodPessoa, .DataAlteracao, .CodMotivo, .DataAltOriginal)
                                End If

                                ' Link type 1 flags events S-2206, S-2240 and S-2241, type 2 flags
                                ' S-2306, and any other type or a failed update flags none.
                                If oHistSal.CR_oRetorno = 0 AndAlso oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(VBLibrary.VB6SpecialMethods.ByVal6(.CodPessoa))) = 1 Then
                                    Call oModObj.CR_f77CtrGerEventoAlt("S-2206")
                                    Call oModObj.CR_f77CtrGerEventoAlt("S-2240")
                                    Call oModObj.CR_f77CtrGerEventoAlt("S-2241")
                                ElseIf oHistSal.CR_oRetorno = 0 AndAlso oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(VBLibrary.VB6SpecialMethods.ByVal6(.CodPessoa))) = 2 Then
                                    Call oModObj.CR_f77CtrGerEventoAlt("S-2306")
                                End If

                            End If
                        End With

                    End If
                End If
                ' An empty column 1 marks the first unused row, so the scan stops there. Blank
                ' rows can never be marked, because grCot_Click ignores them.
                .Col = 1
                If .Text = "" Then
                    Exit For
                End If
            Next ii
        End With
        Call sMostraGrid()
Err_Exit:
        ' Both the normal path and the error path arrive here, so the cursor is returned to the
        ' default either way.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        ii = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "cmdEfetiva_Click", 0)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Resume Err_Exit
    End Sub
#End Region
#Region "Eventos FORM"
    ''' <summary>
    ''' Configures the data objects, builds the 14-column grid header and then loads the rows. If
    ''' oHistSal fails to initialize, the form unloads before the grid is built.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45
        '
        Me.CRTBAR1.CR_SetBarra("002000000")
        '
        Me.cmdEfetiva.Enabled = False
        '
        With oHistSal
            .CR_iBDClasse = HSIS.BDClasse
            .CR_iBDConexao = HSIS.BDConexao
            If .CR_Inicializa() = False Then
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            End If
        End With
        With oSalPes
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        With oLogApr
            .BDConexao = HSIS.BDConexao
            .BDClasse = HSIS.BDClasse
            .IdDataAltOriginal = C_Opcoes.DataAltOriginal
        End With

        With grCot
            .Cols = 14
            ' The first row count comes from the control height at 285 per row; for example, a
            ' height of 2850 gives 10 rows. sMostraGrid later resizes the grid using 235 per row.
            .Rows = .Height / 285
            .FixedCols = 0
            .FixedRows = 1

            .FixedAlignment(0) = 3
            .FixedAlignment(1) = 3
            .FixedAlignment(2) = 3
            .FixedAlignment(3) = 3
            .FixedAlignment(4) = 3
            .FixedAlignment(5) = 3
            .FixedAlignment(6) = 3
            .FixedAlignment(7) = 3
            .FixedAlignment(8) = 3
            .FixedAlignment(9) = 3
            .FixedAlignment(10) = 3
            .FixedAlignment(11) = 3
            .FixedAlignment(12) = 4
            .FixedAlignment(13) = 4

            .ColWidth(0) = 300 ' // "X"
            .ColWidth(1) = 800 ' // Filial
            .ColWidth(2) = 1000 ' // Matrícula
            .ColWidth(3) = 3200 ' // Nome
            .ColWidth(4) = 1000 ' // Data
            .ColWidth(5) = 2300 ' // Cargo
            .ColWidth(6) = 1600 ' // Motivo
            .ColWidth(7) = 1100 ' // salário
            .ColWidth(8) = 900 ' // Grupo
            .ColWidth(9) = 900 ' // Classe
            .ColWidth(10) = 800 ' // Nível
            .ColWidth(11) = 800 ' // Camp 2

            ' The approver columns have width 0, so they hold data without being shown; only the
            ' CST0013 branch below widens them and gives them titles.
            .ColWidth(12) = 0 ' // Aprov 01
            .ColWidth(13) = 0 ' // Aprov 02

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

            ' CST0013 shows cmdAprova and narrows the other columns to make room for the two
            ' approver columns.
            Select Case HSIS.CustomID
                Case "CST0013"
                    cmdAprova.Visible = True

                    .ColWidth(0) = 300 ' // "X"
                    .ColWidth(1) = 400 ' // Filial
                    .ColWidth(2) = 800 ' // Matrícula
                    .ColWidth(3) = 2800 ' // Nome
                    .ColWidth(4) = 1000 ' // Data
                    .ColWidth(5) = 1550 ' // Cargo
                    .ColWidth(6) = 1400 ' // Motivo
                    .ColWidth(7) = 1100 ' // salário
                    .ColWidth(8) = 800 ' // Grupo
                    .ColWidth(9) = 800 ' // Classe
                    .ColWidth(10) = 650 ' // Nível
                    .ColWidth(11) = 650 ' // Camp 2

                    .ColWidth(12) = 1250 ' // Aprov 01
                    .ColWidth(13) = 1250 ' // Aprov 02

                    .Col = 12
                    .Text = "Aprovador 1º"

                    .Col = 13
                    .Text = "Aprovador 2º"
            End Select


        End With
        Call sMostraGrid()

    End Sub
    '
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        ' Releases the history object when the form closes; any error here is ignored.
        oHistSal = Nothing

    End Sub
#End Region

#Region "Evento do Toolbar"
    ''' <summary>
    ''' The SAI key closes the form. The EXCLUI key asks for confirmation through oErr, deletes the
    ''' log record of each marked row, then reloads the grid.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim ii As Short


        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EXCLUI"
                ' A No answer returns before the cursor changes or any record is touched.
                If oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With grCot
                    ' This loop walks every row without stopping at the first blank one; only rows
                    ' marked "X" are deleted.
                    For ii = 1 To .Rows - 1
                        .Row = ii
                        .Col = 0
                        If .Text = "X" Then
                            .Col = 11
                            With oLogApr
                                .CodPessoa = grCot.Text
                                .Exclui()
                                If .Retorno = 0 Then
                                    Call oAudit.CR_Registra("Salários/Manutenção Individual/Log Aprovação/Exclusão/Matrícula: " & .NroMatricula)
                                End If
                            End With
                        End If
                    Next ii
                End With
                Call sMostraGrid()
        End Select
Err_Exit:
        ' Reached on both success and error, so the hourglass set for the delete never stays on
        ' screen.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        ii = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Atualização", 0)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Resume Err_Exit
    End Sub
#End Region
#Region "Eventos do Detalhe"
    ''' <summary>
    ''' Toggles the mark in column 0 for a filled row, then works out which buttons to enable from
    ''' the first marked row it finds. The scan stops at the first marked row or the first row with
    ''' an empty column 1; for example, with rows 2 and 4 marked it stops at row 2.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        Dim lfRet As Boolean
        Dim ii As Short
        Dim sAprov02 As String = ""

        With grCot
            If .Col = 0 Then
                .Col = 1
                ' Rows with an empty column 1 are unused and cannot be marked.
                If .Text = "" Then Exit Sub
                .Col = 0
                If .Text = "X" Then
                    .Text = ""
                Else
                    .Text = "X"
                End If
                lfRet = False
                For ii = 1 To .Rows - 1
                    .Row = ii
                    .Col = 0
                    If .Text = "X" Then
                        lfRet = True
                        Exit For
                    End If
                    .Col = 1
                    If .Text = "" Then
                        Exit For
                    End If
                Next ii

                Select Case HSIS.CustomID
                    Case "CST0013"
                        If lfRet Then
                            cmdAprova.Enabled = True
                            ' ii still points at the first marked row from the scan, so only that
                            ' row's approvers decide. If row 1 has only a first approver,
                            ' cmdEfetiva stays disabled even when a later marked row has both.
                            .Row = ii
                            .Col = 12
                            Dim sAprov01 As String = .Text
                            .Col = 13
                            sAprov02 = .Text
                            If Trim(sAprov01) = "" Or Trim(sAprov02) = "" Then
                                lfRet = False
                            End If
                        Else
                            cmdAprova.Enabled = False
                        End If
                End Select

                ' When a usable row is marked, the toolbar gets one of two layouts depending on
                ' I_fExcLogAprv, and cmdEfetiva follows I_fAprAltSalIndv. With no usable mark, the
                ' toolbar takes the second layout and cmdEfetiva is disabled.
                If lfRet = True Then
                    If I_fExcLogAprv Then
                        CRTBAR1.CR_SetBarra("001000")
                    Else
                        CRTBAR1.CR_SetBarra("002000")
                    End If
                    If I_fAprAltSalIndv Then
                        cmdEfetiva.Enabled = True
                    Else
                        cmdEfetiva.Enabled = False
                    End If
                Else
                    CRTBAR1.CR_SetBarra("002000")
                    cmdEfetiva.Enabled = False
                End If
                ' Puts the current column back on the mark column after the scan moved it.
                .Col = 0
            End If
        End With
    End Sub
    '
    Private Sub sMostraGrid()
        On Error Resume Next
        Dim ii As Short

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        lfLoading = True

        With grCot
            .Rows = 1
            ' A height of 2350 gives 10 rows, header included; when there are more records, the
            ' loop below grows the grid one row at a time.
            .Rows = .Height / 235
        End With

        With oLogApr
            .TotalSet = -1
            .MontaSet()
            If .Retorno <> 0 Then
                cmdEfetiva.Enabled = False
                CRTBAR1.CR_SetBarra("002000")
            Else
                ii = 1
                Do While .Retorno = 0
                    grCot.Row = ii
                    grCot.Col = 0
                    grCot.ColAlignment(0) = 4
                    grCot.Col = 1
                    grCot.ColAlignment(1) = 4
                    grCot.Text = oLib.CR_fAjustaDireita(.NroFilial & "", 4, "")
                    grCot.Col = 2
                    grCot.ColAlignment(2) = 7
                    grCot.Text = .NroMatricula
                    grCot.Col = 3
                    grCot.ColAlignment(3) = 2
                    grCot.Text = oModObj.CR_fGetNomePessoa(.CodPessoa)
                    grCot.Col = 4
                    grCot.ColAlignment(4) = 4
                    grCot.Text = .DataAlteracao
                    grCot.Col = 5
                    grCot.ColAlignment(5) = 2
                    grCot.Text = .CodCargo & "-" & .Denominacao
                    grCot.Col = 6
                    grCot.ColAlignment(6) = 2
                    grCot.Text = .CodMotivo & "-" & oModObj.CR_fGetDescrCarac("HSTSALAR", VBLibrary.VB6SpecialMethods.ByVal6(.CodMotivo))
                    grCot.Col = 7
                    grCot.ColAlignment(7) = 7
                    grCot.Text = VBLibrary.VB6Methods.Format6(.ValorSalario, "#,##0.00", 0, 0)
                    grCot.Col = 8
                    grCot.ColAlignment(8) = 4
                    grCot.Text = .CodGrupo
                    grCot.Col = 9
                    grCot.ColAlignment(9) = 4
                    grCot.Text = .CodClasse
                    grCot.Col = 10
                    grCot.ColAlignment(10) = 4
                    iNroNivel = .NroNivel
                    If iNroNivel <> 0 Then
                        grCot.Text = .NroNivel & ""
                    Else
                        grCot.Text = ""
                    End If
                    grCot.Col = 11
                    ' Column 11 keeps the CodPessoa that every action handler reads back to reach
                    ' the log record.
                    grCot.Text = .CodPessoa

                    Select Case HSIS.CustomID
                        Case "CST0013"
                            grCot.Col = 12
                            grCot.Text = .UsuarioAprovador01
                            grCot.Col = 13
                            grCot.Text = .UsuarioAprovador02
                    End Select
                    ii = ii + 1
                    ' Adds a row whenever the next index would fall past the last row, so a blank
                    ' row always follows the data. That row's empty column 1 is what ends the
                    ' scans in the other handlers.
                    If ii > grCot.Rows - 1 Then
                        grCot.Rows = ii + 1
                    End If
                    .LeProximo()
                    ' Lets other events run while the grid is filling, including clicks on rows
                    ' already written.
                    VBLibrary.VB6Methods.DoEvents6()
                Loop
            End If
        End With
        lfLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
#End Region
End Class
