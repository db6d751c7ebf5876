' Keeps the salary-history form's toolbar in step with edits to its fields. Most text boxes have a
' Change handler that returns at once while lfLoading is set and otherwise enables the save and
' delete buttons. The group-code handler also clears the table, date, class and level boxes when
' the group is emptied, and it toggles two list buttons, all before its lfLoading check. KeyPress
' handlers drop Enter and turn a typed period into a comma in the value and percentage boxes,
' while the level box rejects both separators. The constructor builds the cmdPLst control array
' that the group handler indexes into.
Imports VBLibrary
Imports CRAudit80

Partial Class f77HistoricoSalarialNew
    Inherits VB6Form

    Private lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Created together with the form, so one salary-history object lives as long as the form
    ''' instance.
    ''' </summary>
    Private oHistSal As New Global.CRHstSal80.CRHistoricoSalarial
    Private sCodAgrupMatr As String = ""


    'objeto historicos complementares
    Private oHistComp As New o76HistoricoCompl

    'Objeto de histórico de evolução salarial
    Private oHistGrad As New o76HistoricoGrade

    'Exigido pelo Windows Form Designer

    Private Sub txClasse_Change() Handles txClasse.Change

        ' While lfLoading is set the handler returns at once, so text filled in during a load
        ' leaves the save and delete buttons as they were. The same guard and pair of calls repeat
        ' in the Change handlers below.
        If lfLoading Then Exit Sub

        ' A user edit enables both save (GRAVAR) and delete (EXCLUIR). None of these handlers
        ' disables them again.
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txCodCargo_Change() Handles txCodCargo.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txCodEmpresa_Change() Handles txCodEmpresa.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txHGCodGratif_Change() Handles txHGCodGratif.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txCodGrupo_Change() Handles txCodGrupo.Change

        ' An empty group makes the values chosen under it meaningless, so the dependent boxes are
        ' cleared and two list buttons stay disabled until a group is entered again.
        If txCodGrupo.Text = "" Then
            ' This enable state is set before the lfLoading check, so it follows the group box
            ' even while a record is being loaded.
            Me.cmdPLst(3).Enabled = False
            Me.cmdPLst(6).Enabled = False
            ' Each assignment here raises that box's own Change handler, which enables save and
            ' delete unless lfLoading is set.
            txCodTabela.Text = ""
            txeDataVigencia.Text = ""

            '30/09/2010
            txClasse.Text = ""
            txNroNivel.Text = ""

        Else
            Me.cmdPLst(3).Enabled = True
            Me.cmdPLst(6).Enabled = True
        End If


        ' The loading guard comes after the button and clearing logic, so only the toolbar update
        ' is skipped during a load.
        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
    End Sub

    Private Sub txhgCodTab_Change() Handles txHGCodTab.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txCodTabela_Change() Handles txCodTabela.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txDenomCargo_Change() Handles txDenomCargo.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txeDataVigencia_Change() Handles txeDataVigencia.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txHGValor_KeyPress(ByRef KeyAscii As Short) Handles txHGValor.KeyPress
        ' Setting KeyAscii to 0 discards the key, so Enter (13) never reaches the box.
        If KeyAscii = 13 Then KeyAscii = 0

        ' A period (46) is replaced by a comma (44), so typing 12.5 produces 12,5 in the box.
        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

    End Sub

    Private Sub txHGVarPercentual_Change() Handles txHGVarPercentual.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txHGVarPercentual_KeyPress(ByRef KeyAscii As Short) Handles txHGVarPercentual.KeyPress

        ' Same filtering as txHGValor: Enter is dropped and a period becomes a comma, so 7.25 is
        ' entered as 7,25.
        If KeyAscii = 13 Then KeyAscii = 0

        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

    End Sub

    Private Sub txMotivoAlter_Change() Handles txMotivoAlter.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txNroFilial_Change() Handles txNroFilial.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txNroMatric_Change() Handles txNroMatric.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txNroNivel_Change() Handles txNroNivel.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)


    End Sub


    Private Sub txNroNivel_KeyPress(ByRef KeyAscii As Short) Handles txNroNivel.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0

        ' The level takes no decimal separator, so comma (44) and period (46) are both discarded
        ' instead of converted. Typing 3.5 leaves 35 in the box.
        If KeyAscii = 44 Then
            KeyAscii = 0
        End If

        If KeyAscii = 46 Then
            KeyAscii = 0
        End If

    End Sub

    Private Sub txNroRegistro_Change() Handles txNroRegistro.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)

    End Sub

    Private Sub txNumeroDocumento_Change() Handles txNumeroDocumento.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
    End Sub

    Private Sub txTipoDocumento_Change() Handles txTipoDocumento.Change
        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
    End Sub

    Private Sub txtObservacaoDoc_Change() Handles txtObservacaoDoc.Change
        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
    End Sub

    Private Sub txValor_Change() Handles txValor.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
    End Sub

    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        ' Enter is dropped and a period becomes a comma, giving the comma decimal form that the
        ' LostFocus formatting below then works on.
        If KeyAscii = 13 Then KeyAscii = 0

        If KeyAscii = 46 Then
            KeyAscii = 44
        End If
    End Sub

    Private Sub txValor_LostFocus() Handles txValor.LostFocus
        ' On leaving the box the text is rewritten with the pattern #,##0.00, which groups
        ' thousands and keeps exactly two decimals. When the text changes, this assignment also
        ' raises txValor_Change, which enables save and delete unless lfLoading is set.
        txValor.Text = VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0)
    End Sub

    Private Sub txVarPercentual_Change() Handles txVarPercentual.Change

        If lfLoading Then Exit Sub

        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOGRAVAR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
        CRTBAR1.CR_SetBotao(Global.CRToolBar80.crEnumTBBotoes.TBBOTAOEXCLUIR, Global.CRToolBar80.crEnumTBBotaoStatus.TBBOTAO_ENABLE)
    End Sub

    Private Sub txVarPercentual_KeyPress(ByRef KeyAscii As Short) Handles txVarPercentual.KeyPress
        ' Same key filtering as the other percentage box: Enter is discarded and a period is
        ' turned into a comma.
        If KeyAscii = 13 Then KeyAscii = 0

        If KeyAscii = 46 Then
            KeyAscii = 44
        End If
    End Sub

    ''' <summary>
    ''' The constructor only calls InitializeComponents. That method runs the designer setup with
    ''' ObjectIsInitializing set, then builds the cmdPLst and opConfIncorporada arrays from the
    ''' individual designer buttons. cmdPLst must exist before txCodGrupo_Change can index it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_012, cmdPLst_005, cmdPLst_004, cmdPLst_000, cmdPLst_003, cmdPLst_001, cmdPLst_002, cmdPLst_006, cmdPLst_011, cmdPLst_010, cmdPLst_009, cmdPLst_008, cmdPLst_007})
        opConfIncorporada = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opConfIncorporada_001, opConfIncorporada_000})
        Me.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and only when it was
            ' actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always runs last, so the base class releases its own resources after the components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
