' Toolbar of the bonus-values screen (INCLUI, EDITA, EXCLUI, SALVA, CANCELA), wired in New with
' AddHandler; written like the toolbar handlers of the sibling table screens, on o76TabGratValores.
Partial Friend Class f76TabGratificacaoValores

    ''' <summary>
    ''' Dispatches toolbar clicks for the bonus values of one table and validity (mCodTabela,
    ''' mDataVigencia) under company P_EmpCargo. The key is rebuilt from these members on every
    ''' action. liModoEdicao is 1 while including and 0 while editing; it is passed to Salva and
    ''' picks the audit wording. A runtime error is shown and the click simply ends.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo Erro_Clicado

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                ' Including needs the include privilege. The code box is opened only in this mode,
                ' so an edit cannot change the key.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                sLimpaEdicao()
                liModoEdicao = 1
                frEdicao.Enabled = True
                txCodGratificacao.Enabled = True
                CRTBAR1.CR_SetBarra("222110")
                txCodGratificacao.SetFocus()

            Case "EDITA"
                ' Edit loads the row for the typed code. If MontaSet finds none, the screen stays
                ' as it was.
                If Trim(txCodGratificacao.Text) = "" Then Exit Sub
                With oGratVal
                    ' lfLoading is raised while the fields are filled from the record and lowered
                    ' afterwards, as sLimpaEdicao also does.
                    lfLoading = True
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodTabela = mCodTabela
                    .DataVigencia = mDataVigencia
                    .CodGratificacao = Trim(txCodGratificacao.Text)
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then
                        txDenominacao.Text = .Denominacao
                        txeCodCBO.Text = VBLibrary.VB6Methods.Format6(.CodCBO, C_CES.P_gtfCboFormat, 0, 0)
                        txValor.Text = VBLibrary.VB6Methods.Format6(.ValorGratificacao, "#,##0.00", 0, 0)
                        ' Any nonzero stored flag shows as checked.
                        chkIdFuncaoConfESocial.Value = If(.IdFuncaoConfESocial = 0, 0, 1)
                        liModoEdicao = 0
                        frEdicao.Enabled = True
                        txCodGratificacao.Enabled = False
                        CRTBAR1.CR_SetBarra("221210")
                    End If
                    lfLoading = False
                End With

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivExclui, 0) Then Exit Sub
                ' The confirmation defaults to No, and answering No leaves the row in place.
                If CR77Lib.oErr.CR_ExibeErros(12, "", vbYesNo + vbQuestion + vbDefaultButton2, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub
                With oGratVal
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodTabela = mCodTabela
                    .DataVigencia = mDataVigencia
                    .CodGratificacao = Trim(txCodGratificacao.Text)
                    .Exclui()
                    ' Only a successful delete is audited, reloads the grid and clicks DESFAZ on
                    ' the toolbar.
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Funções Gratificadas/Exclui/Tabela: " & mCodTabela & "/Gratificação: " & Trim(txCodGratificacao.Text))
                        sMostraGrid()
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.DESFAZ)
                    End If
                End With

            Case "SALVA"
                ' Saving checks the include privilege in both include and edit mode. It then
                ' requires a code, a description and a numeric value.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                If Trim(txCodGratificacao.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    txCodGratificacao.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenominacao.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    txDenominacao.SetFocus()
                    Exit Sub
                End If
                If Not IsNumeric(Trim(txValor.Text)) Then
                    CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
                    txValor.SetFocus()
                    Exit Sub
                End If
                With oGratVal
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodTabela = mCodTabela
                    .DataVigencia = mDataVigencia
                    .CodGratificacao = Trim(txCodGratificacao.Text)
                    .Denominacao = Trim(txDenominacao.Text)
                    ' The CBO is kept without its edit mask.
                    .CodCBO = Trim(Replace(Replace(Replace(txeCodCBO.Text, "-", ""), ".", ""), "_", ""))
                    ' CDbl reads the value with the current locale, as the IsNumeric check above
                    ' did.
                    .ValorGratificacao = CDbl(txValor.Text)
                    .IdFuncaoConfESocial = If(chkIdFuncaoConfESocial.Value = 1, 1, 0)
                    ' BuscaChave runs on the filled key before Salva, and liModoEdicao chooses
                    ' between include and update.
                    .BuscaChave()
                    .Salva(liModoEdicao)
                    ' Codes above 2 are shown as errors. Codes 1 and 2 end with no audit or
                    ' refresh, and the edit stays open. Code 0 is audited, reloads the grid and
                    ' clicks DESFAZ.
                    If .Retorno > 2 Then
                        CR77Lib.oErr.CR_ExibeErros(.Retorno, "", vbCritical, "Salva", 1)
                        Exit Sub
                    End If
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Funções Gratificadas/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Tabela: " & mCodTabela & "/Gratificação: " & .CodGratificacao)
                        sMostraGrid()
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.DESFAZ)
                    End If
                End With

            ' Cancel clears the fields, returns to mode 0 and disables the edit frame.
            Case "CANCELA"
                sLimpaEdicao()
                liModoEdicao = 0
                frEdicao.Enabled = False
                CRTBAR1.CR_SetBarra("102220")
        End Select
        Exit Sub
Erro_Clicado:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
    End Sub

    ''' <summary>Clears the edit fields without turning on Save and Cancel.</summary>
    Private Sub sLimpaEdicao()
        lfLoading = True
        txCodGratificacao.Text = ""
        txDenominacao.Text = ""
        txeCodCBO.Text = ""
        txValor.Text = ""
        chkIdFuncaoConfESocial.Value = 0
        lfLoading = False
    End Sub
End Class
