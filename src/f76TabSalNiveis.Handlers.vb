' Toolbar of the salary-table levels screen (INCLUI, EDITA, EXCLUI, SALVA, CANCELA), wired in
' New with AddHandler; written like the toolbar handlers of the sibling table screens.
Partial Friend Class f76TabSalNiveis

    ''' <summary>
    ''' Dispatches toolbar clicks for salary levels, keyed by company P_EmpCargo, mCodGrupo,
    ''' mCodTabela, mDataVigencia, the chosen class sCodClasse and the level in txNivel.
    ''' liModoEdicao is 1 for include and 0 for edit, and it is passed to Salva. A runtime error is
    ''' shown and the click ends.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo Erro_Clicado

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                ' lfLoading wraps this programmatic reset of the fields, as in the other toolbar
                ' handlers.
                lfLoading = True
                liModoEdicao = 1
                frEdicao.Enabled = True
                cbClasses.Enabled = True
                txNivel.Text = ""
                txValor.Text = ""
                chkAdmissional.Value = 0
                lfLoading = False
                ' The generation frame opens too; a class already chosen gets its next level.
                sSetaGeracaoNiveis(True)
                If cbClasses.ListIndex <> -1 Then cbClasses_Click()

            Case "EDITA"
                ' Edit needs a class chosen from the grid. The class box is locked so the key
                ' cannot change while editing.
                If sCodClasse = "" Then Exit Sub
                lfLoading = True
                liModoEdicao = 0
                frEdicao.Enabled = True
                cbClasses.Enabled = False
                ' grCot_Click has set the class and level; value and Adm come from the same row.
                grCot.Col = 2 : txValor.Text = grCot.Text
                ' Column 3 holds the text Sim for admissional levels; any other text unchecks the
                ' box.
                grCot.Col = 3 : chkAdmissional.Value = If(grCot.Text = "Sim", 1, 0)
                lfLoading = False
                CRTBAR1.CR_SetBarra("22121")

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivExclui, 0) Then Exit Sub
                ' Delete needs a numeric level. CShort raises an error for numbers outside the
                ' Short range, and Erro_Clicado reports it.
                If Not IsNumeric(txNivel.Text) Then Exit Sub
                If CR77Lib.oErr.CR_ExibeErros(12, "", vbYesNo + vbQuestion + vbDefaultButton2, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub
                With oNvlSal
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .DataVigencia = CStr(mDataVigencia)
                    .CodClasse = sCodClasse
                    .NroNivel = CShort(txNivel.Text)
                    .Exclui()
                    ' After a delete, the grid is reloaded and the cancel button is clicked to
                    ' reset the edit area.
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Níveis Salariais/Exclui/Grupo: " & mCodGrupo & "/Tabela:" & mCodTabela & "/Classe:" & sCodClasse & "/Nível:" & txNivel.Text)
                        sMostraGrid()
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancelar)
                    End If
                End With

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                If sCodClasse = "" Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    cbClasses.SetFocus()
                    Exit Sub
                End If
                ' The level is only checked to be numeric here; a generated or typed number is
                ' saved as it stands.
                If Not IsNumeric(Trim(txNivel.Text)) Then
                    CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
                    Exit Sub
                End If
                If Not IsNumeric(Trim(txValor.Text)) Then
                    CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
                    txValor.SetFocus()
                    Exit Sub
                End If
                ' Hourly tables (base H) may not pass the hourly limit of the options.
                If mBaseValor = 1 Then
                    ' For example, with a limit of 50.00, a value of 60.00 is refused and focus
                    ' returns to the value box.
                    If CDbl(txValor.Text) > C_CES.C_Opcoes.LimiteVlrHora Then
                        CR77Lib.oErr.CR_Msg(682, 16, "Crítica")
                        txValor.SetFocus()
                        Exit Sub
                    End If
                End If
                With oNvlSal
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .DataVigencia = CStr(mDataVigencia)
                    .CodClasse = sCodClasse
                    .NroNivel = CShort(Trim(txNivel.Text))
                    .ValorNivel = CDbl(txValor.Text)
                    .Admissional = If(chkAdmissional.Value = 1, 1, 0)
                    ' BuscaChave runs on the full key before Salva(liModoEdicao).
                    .BuscaChave()
                    .Salva(liModoEdicao)
                    ' Codes above 2 show an error. Codes 1 and 2 end with no audit or refresh.
                    ' Code 0 is audited, reloads the grid and clicks cancel.
                    If .Retorno > 2 Then
                        CR77Lib.oErr.CR_ExibeErros(.Retorno, "", vbCritical, "Salva", 1)
                        Exit Sub
                    End If
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Níveis Salariais/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Grupo: " & mCodGrupo & "/Tabela:" & mCodTabela & "/Classe:" & sCodClasse & "/Nível:" & txNivel.Text)
                        sMostraGrid()
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancelar)
                    End If
                End With

            Case "CANCELA"
                lfLoading = True
                liModoEdicao = 0
                txNivel.Text = ""
                txValor.Text = ""
                chkAdmissional.Value = 0
                cbClasses.Enabled = True
                frEdicao.Enabled = False
                lfLoading = False
                ' Cancel also closes the level generation frame that INCLUI opened.
                sSetaGeracaoNiveis(False)
                CRTBAR1.CR_SetBarra("10222")
        End Select
        Exit Sub
Erro_Clicado:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
    End Sub
End Class
