' Form for adding or editing one grade history entry for the person held in C_CES. Form_Load reads
' C_CES.P_ModoOperacao: 0 loads the stored entry through MontaSet and locks the date and reason
' fields, and any other value clears the fields for a new entry. Edits to the reason or condition
' enable toolbar button TBMAIS1PK. The SALVA key validates the input, fills oHistGrad and calls
' Salva with the current mode. Closing while that button is still enabled asks the user before the
' form unloads.
Partial Class f76HistSalGradeEdita

    ''' <summary>
    ''' 0 means edit and 1 means insert. The value is passed to Salva and reset to 0 after a
    ''' successful save, so a later save on the same form runs as an edit.
    ''' </summary>
    Dim liModoEdicao As Short
    ''' <summary>
    ''' True only while Form_Load assigns the text boxes, so the Change handlers skip enabling the
    ''' toolbar button.
    ''' </summary>
    Dim lfLoading As Boolean

    Private oHistGrad As New o76HistoricoGrade

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            ' These keys do nothing here and fall through to Sair.
            Case "INCLUI", "EDITA", "EXCLUI"
            Case "SALVA"
                If Not VBLibrary.VB6Methods.IsDate6(Trim(txeData.Text)) Then
                    Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    txeData.SetFocus()
                    Exit Sub
                End If
                If Trim(txMotivoAlter.Text) = "" Then
                    Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    txMotivoAlter.SetFocus()
                    Exit Sub
                End If
                ' A condition is accepted only with reason 11, 12 or 13, compared after trimming.
                ' For example, reason "05" with condition "A" is rejected, while reason "12" with
                ' a blank condition passes.
                If (Trim(txMotivoAlter.Text) <> "11" And Trim(txMotivoAlter.Text) <> "12" And Trim(txMotivoAlter.Text) <> "13") AndAlso Trim(txCondicao.Text) <> "" Then
                    VBLibrary.VB6Methods.MsgBox6("A Condição só pode ser informada para os códigos 11,12 e 13!", MsgBoxStyle.Information, "Crítica")
                    txCondicao.SetFocus()
                    Exit Sub
                End If

                With oHistGrad
                    .CodPessoa = C_CES.P_hslCodPessoa
                    .DataAlteracao = txeData.Text
                    .TipoAlteracao = txMotivoAlter.Text
                    .Condicao = txCondicao.Text

                    ' BuscaChave runs on the same object before Salva, so the four properties must
                    ' be assigned first.
                    Call .BuscaChave()
                    Call .Salva(liModoEdicao)

                    ' A Retorno above 2 is shown as a message code. 1 and 2 fall through silently
                    ' with no state change, and only 0 counts as success.
                    If .Retorno > 2 Then
                        Call CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                    Else
                        If .Retorno = 0 Then

                            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBMAIS1PK, CRToolBar80.crEnumTBBotaoStatus.TBDISABLED)
                            Call CR77Lib.oAudit.CR_Registra("Histórico Salarial/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Grade/Matrícula: " & C_CES.P_hslMatricula)

                            ' -1 tells the caller a save happened. Form_QueryUnload leaves -1 in
                            ' place.
                            C_CES.P_CodRetorno = -1
                            ' After an insert the entry exists, so the form switches to edit mode
                            ' and locks the date and reason.
                            liModoEdicao = 0
                            Me.txeData.Enabled = False
                            Me.txMotivoAlter.Enabled = False
                        End If
                    End If

                End With

            Case "CANCELA"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
        End Select
Sair:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        ' The Select has no cases, so the result is discarded. Resume Sair then restores the mouse
        ' pointer.
        Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        End Select
        Resume Sair
    End Sub


    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)
        Icon = CR77LibView.FMDI.Icon
        Call CR77LibView.CR_s76CenterForm(Me)

        Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000200")

        oHistGrad.BD = CR77LibLogin.HSIS.BDConexao
        oHistGrad.TipoBanco = CR77LibLogin.HSIS.BDClasse

        lfLoading = True
        C_CES.P_CodRetorno = 0

        If C_CES.P_ModoOperacao = 0 Then
            liModoEdicao = 0
            Caption = "Edita Histórico de Grade"

            Me.txeData.Enabled = False
            Me.txMotivoAlter.Enabled = False

            With oHistGrad
                .CodPessoa = C_CES.P_hslCodPessoa
                .DataAlteracao = C_CES.P_hslData
                .TipoAlteracao = C_CES.p_hslMotivo

                ' Fields are copied back only when MontaSet leaves Retorno at 0. Otherwise the
                ' boxes keep their designer contents.
                .TotalSet = False
                Call .MontaSet()

                If .Retorno = 0 Then

                    Me.txeData.Text = .DataAlteracao
                    Me.txMotivoAlter.Text = .TipoAlteracao
                    Me.txCondicao.Text = .Condicao

                End If
            End With
        Else
            Caption = "Inclui Histórico de Grade"
            liModoEdicao = 1
            Me.txeData.Enabled = True
            txeData.Text = ""
            txMotivoAlter.Text = ""
            txCondicao.Text = ""

        End If

        lfLoading = False
    End Sub


    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.TBMAIS1PK) Then
            ' Style 36 is Yes/No with a question icon. Yes cancels the close and clicks TBMAIS1PK.
            ' No lets the form close and reports 0 unless a save already set -1.
            If CR77Lib.oErr.CR_Msg(1, 36, "Saída") = vbYes Then
                Cancel = True
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBMAIS1PK)
            Else
                If C_CES.P_CodRetorno <> -1 Then C_CES.P_CodRetorno = 0
            End If
        End If
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub


    Private Sub txCondicao_Change() Handles txCondicao.Change
        ' Skipped during loading, so only user edits enable the button.
        If lfLoading = True Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBMAIS1PK, CRToolBar80.crEnumTBBotaoStatus.TBENABLED)
    End Sub


    Private Sub txeData_GotFocus() Handles txeData.GotFocus
        ' The date mask is applied only when the box gains focus.
        Me.txeData.Mask = "##/##/####"
    End Sub


    Private Sub txMotivoAlter_Change() Handles txMotivoAlter.Change
        ' Same loading guard as txCondicao_Change.
        If lfLoading = True Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBMAIS1PK, CRToolBar80.crEnumTBBotaoStatus.TBENABLED)
    End Sub
End Class
