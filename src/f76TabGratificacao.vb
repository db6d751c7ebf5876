''' <summary>
''' Lists gratification tables (code, name, effective date) in a grid beside an edit frame, and
''' routes every toolbar action through one handler. On load, o76TabGratificacao is bound to the
''' shared connection, and sMostraGrid fills the grid. Clicking a row copies its code and date into
''' the fields and clicks the toolbar's alter button. Add, save, delete and print first check the
''' user's privilege. A successful save or delete writes an audit entry, cancels the edit and
''' refills the grid. The lfLoading flag, set by the refill paths and read by the Change handlers,
''' keeps fields filled by code from enabling Save and Cancel.
''' </summary>
Friend Class f76TabGratificacao
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Holds the current record and a cursor over the result set. It is created in Form_Load and
    ''' released in Form_Unload, and every other method expects it to exist.
    ''' </summary>
    Private oTabGrat As o76TabGratificacao
    ''' <summary>
    ''' While True, the Change handlers leave the Save and Cancel buttons alone, so fields filled by
    ''' code don't count as user edits.
    ''' </summary>
    Dim lfLoading As Boolean
    ''' <summary>
    ''' Read from C_Priv.TabGrat on load and passed to CR_f76ChecaUsrPriv before add, save, delete
    ''' and print.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' 1 after INCLUI marks the fields as a new record, and 0 marks an existing one. The value is
    ''' passed to Salva and picks "Inclui" or "Edita" in the audit text.
    ''' </summary>
    Dim liModoEdicao As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Hands the code, name and date now in the fields to f76TabGratificacaoValores and shows it.
    ''' This button is enabled by a grid click and disabled again by CANCELA.
    ''' </summary>
    Private Sub cmdGratificacoes_Click() Handles cmdGratificacoes.Click
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        VBLibrary.VB6Methods.Load6(f76TabGratificacaoValores)
        With f76TabGratificacaoValores
            .CR_CodigoTabela = Me.txCodTabela.Text
            .CR_Denominacao = Me.txDenominacao.Text
            .CR_DataVigencia = Me.txeDataVigencia.FormattedText
            .CR_Exibe()
        End With

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        lsUsrPrivInd = C_Priv.TabGrat

        Me.Icon = FMDI.Icon
        Me.Left = 45
        Me.Top = 45

        Me.CRTBAR1.CR_SetBarra("1022202")
        ' The object must get its connection and database kind before sMostraGrid calls MontaSet
        ' below.
        Me.oTabGrat = New o76TabGratificacao

        With Me.oTabGrat
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        ' The row count follows the grid height, so blank rows fill the grid even with few tables.
        ' For example, a height of 2300 gives 2300 / 230 = 10 rows.
        Me.grCot.Cols = 3
        Me.grCot.Rows = (Me.grCot.Height / 230)
        Me.grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Me.grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Me.grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Me.grCot.ColWidth(0) = 1875
        Me.grCot.ColWidth(1) = 3125
        Me.grCot.ColWidth(2) = 1250
        Me.grCot.Row = 0
        Me.grCot.Col = 0
        Me.grCot.Text = "Código"
        Me.grCot.Col = 1
        Me.grCot.Text = "Denominação"
        Me.grCot.Col = 2
        Me.grCot.Text = "Vigência"

        Call Me.sMostraGrid()

    End Sub
    ''' <summary>
    ''' The Save button is active only after the name or date changed. On Yes the close is cancelled
    ''' and that button is clicked. On No the form closes.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        ' Errors from the toolbar or message calls are skipped so the close still proceeds.
        On Error Resume Next

        With Me
            If .CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crtbEdita) Then
                If oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = vbYes Then
                    Cancel = True
                    .CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbEdita)
                End If
            End If
        End With

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next
        Me.oTabGrat = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
    Private Sub grCot_Click() Handles grCot.Click

        ' Column 0 decides the outcome. A row with no code, such as a blank padding row, cancels
        ' the edit instead. The name is not copied here.
        With Me.grCot

            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbCancela)
                Exit Sub
            End If

            Me.txCodTabela.Text = .Text
            .Col = 2
            Me.txeDataVigencia.Text = .Text
            Me.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbAltera)

            Me.cmdGratificacoes.Enabled = True

            ' Selecting columns 0 to 2 highlights the whole row, and Col is left at 0 for the next
            ' click.
            .Col = 0
            .ColSel = 2

        End With

    End Sub
    ''' <summary>
    ''' Loads every table of company P_EmpTabSalar. A nonzero Retorno from MontaSet leaves only the
    ''' header and blank rows.
    ''' </summary>
    Private Sub sMostraGrid()

        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Shrinking to the header row first drops all old data. The height-based count then
        ' restores empty rows.
        Me.grCot.Rows = 1
        Me.grCot.Rows = (Me.grCot.Height / 235)

        Dim i As Short

        With Me.oTabGrat
            .CodEmpresa = P_EmpTabSalar
            .TotalSet = True
            .MontaSet()
            If .Retorno Then
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If
        End With

        lfLoading = True

        ' Each pass writes the current record into row i, then advances with LeProximo. When i
        ' passes the last row, Rows grows to i + 1. For example, with 10 rows, writing row 9 makes
        ' i 10, so Rows becomes 11. The loop stops once LeProximo sets Retorno nonzero.
        i = 1
        Do
            With oTabGrat
                Me.grCot.Row = i
                Me.grCot.Col = 0
                Me.grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Me.grCot.Text = .CodTabela
                Me.grCot.Col = 1
                Me.grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
                Me.grCot.Text = .Denominacao
                Me.grCot.Col = 2
                Me.grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Me.grCot.Text = .DataVigencia
                i = i + 1
                If i > Me.grCot.Rows - 1 Then
                    Me.grCot.Rows = i + 1
                End If
                .LeProximo()
                If .Retorno Then Exit Do
            End With
        Loop
        ' i > 1 means at least one record was written, so row 1 is clicked to select the first
        ' table.
        If i > 1 Then
            Me.grCot.Col = 0
            Me.grCot.Row = 1

            Call grCot_Click()

        End If
        lfLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
    ''' <summary>
    ''' Every toolbar button arrives here, keyed by Button.Key. An error raised in any case jumps to
    ''' TrataErro, which shows Err's number and description.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro

        Select Case Button.Key

            Case "SAI"

                Call VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"

                ' Clears and enables all fields, including the code, and sets mode 1 so Salva and
                ' the audit text treat the record as new.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crpPrivInclui, 0) Then Exit Sub

                With Me
                    .frEdicao.Enabled = True
                    .frEdicao.Caption = "Inclusão"
                    .txCodTabela.Enabled = True
                    .txCodTabela.Text = ""
                    .txDenominacao.Text = ""
                    .txeDataVigencia.Text = ""
                    .txCodTabela.SetFocus()
                    Me.liModoEdicao = 1
                    .CRTBAR1.CR_SetBarra("2021102")
                End With

            Case "EDITA"

                ' Keeps the refill below from enabling Save and Cancel.
                Me.lfLoading = True

                ' Reads a single record by code and date (TotalSet False). The fields are refilled
                ' only when Retorno is 0; otherwise the frame stays as it was.
                With Me.oTabGrat
                    .CodEmpresa = P_EmpCargo
                    .CodTabela = Me.txCodTabela.Text
                    .DataVigencia = Me.txeDataVigencia.FormattedText
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then

                        With Me
                            .frEdicao.Enabled = True
                            .frEdicao.Caption = "Edição"
                            .txCodTabela.Text = .oTabGrat.CodTabela
                            .txDenominacao.Text = .oTabGrat.Denominacao
                            .txeDataVigencia.Text = .oTabGrat.DataVigencia
                            .liModoEdicao = 0
                            .CRTBAR1.CR_SetBarra("2012101")

                        End With

                    End If
                End With

                Me.lfLoading = False

            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crpPrivExclui, 0) Then Exit Sub

                ' Code and date go into the shared P_gtf variables for CES_fTabelaTemPessoa. A
                ' table it reports as still linked to people is not deleted, and message 326 is
                ' shown.
                P_gtfCodTabGtf = Me.txCodTabela.Text
                P_gtfDtCompetencia = Me.txeDataVigencia.FormattedText

                If C_Main.oCESObj.CES_fTabelaTemPessoa(P_gtfCodTabGtf, P_gtfDtCompetencia, "") Then
                    Call oErr.CR_Msg(326, vbCritical, "Exclusão")
                    Exit Sub
                End If

                ' Deletion goes on for any answer except No.
                If oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub

                With Me.oTabGrat
                    .CodEmpresa = P_EmpCargo
                    .CodTabela = Me.txCodTabela.Text
                    .Exclui()
                    ' After a successful delete, the audit entry, the Cancel click that clears the
                    ' frame and the grid refill run in that order.
                    If .Retorno = 0 Then
                        Call oAudit.CR_Registra("Tabela Função Gratificada/Exclui/Função: " & Me.txCodTabela.Text)
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbCancela)

                        Call Me.sMostraGrid()
                    End If
                End With

            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crpPrivInclui, 0) Then Exit Sub

                With Me
                    ' Code and name must be non-blank after Trim, and the date text must pass
                    ' CR_fIsDate. The first check that fails focuses its field and stops the save.
                    If Trim(.txCodTabela.Text) = "" Then
                        Call oErr.CR_ExibeErros(13, "", 16, "Crítica", 1)
                        .txCodTabela.SetFocus()
                        Exit Sub
                    End If
                    If Trim(.txDenominacao.Text) = "" Then
                        Call oErr.CR_ExibeErros(14, "", 16, "Crítica", 1)
                        .txDenominacao.SetFocus()
                        Exit Sub
                    End If
                    If oLib.CR_fIsDate(Me.txeDataVigencia.FormattedText) = False Then
                        Call oErr.CR_Msg(22, 16, "Crítica")
                        .txeDataVigencia.SetFocus()
                        Exit Sub
                    End If

                    With Me.oTabGrat
                        .CodEmpresa = P_EmpCargo
                        .CodTabela = Me.txCodTabela.Text
                        .Denominacao = Me.txDenominacao.Text
                        .DataVigencia = Me.txeDataVigencia.FormattedText
                        Call .Salva(Me.liModoEdicao)
                        ' Retorno above 2 is shown as an error number, and 1 or 2 stops without a
                        ' message. Only 0 goes on to the audit, cancel and refill steps.
                        If .Retorno > 2 Then
                            Call oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                            Exit Sub
                        ElseIf .Retorno Then
                            Exit Sub
                        End If
                    End With
                    Dim auxOpe As String = If(Me.liModoEdicao = 1, "Inclui", "Edita")
                    Call oAudit.CR_Registra("Tabela Função Gratificada/" + auxOpe + "/Tabela: " & Me.txCodTabela.Text)
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbCancela)

                End With

                Call sMostraGrid()

            ' Empties and disables the edit frame, disables the values button and resets the mode
            ' to 0, then restores the idle toolbar layout.
            Case "CANCELA"

                With Me
                    .frEdicao.Enabled = False
                    .frEdicao.Caption = "<>"
                    .txCodTabela.Text = ""
                    .txDenominacao.Text = ""
                    .txeDataVigencia.Text = ""
                    .cmdGratificacoes.Enabled = False
                    .liModoEdicao = 0

                    .CRTBAR1.CR_SetBarra("1022201")

                End With

            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crpPrivRelatorio, 0) Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                ' Code and date are placed in the shared P_gtf variables before the print form
                ' opens, as for delete. DoEvents6 and Refresh process pending messages before the
                ' pointer is restored.
                P_gtfCodTabGtf = Me.txCodTabela.Text
                P_gtfDtCompetencia = Me.txeDataVigencia.FormattedText
                f76TabGratificacaoImp.Show(0, Nothing)
                VBLibrary.VB6Methods.DoEvents6()
                Me.Refresh()
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End Select


        ' Keeps normal completion from falling through into TrataErro.
        Exit Sub

TrataErro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub
    ''' <summary>
    ''' Typing a name enables Save and Cancel unless code is filling the field.
    ''' </summary>
    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If Not Me.lfLoading Then
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbEdita, CRToolBar80.crEnumTBBotaoStatus.crtbAtivo)
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbCancela, CRToolBar80.crEnumTBBotaoStatus.crtbAtivo)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the name field: a date typed by the user enables Save and Cancel,
    ''' and one filled by code does not.
    ''' </summary>
    Private Sub txeDataVigencia_Change() Handles txeDataVigencia.Change
        If Not Me.lfLoading Then
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbEdita, CRToolBar80.crEnumTBBotaoStatus.crtbAtivo)
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbCancela, CRToolBar80.crEnumTBBotaoStatus.crtbAtivo)
        End If
    End Sub
End Class
