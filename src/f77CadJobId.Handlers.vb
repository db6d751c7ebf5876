' Toolbar of the Job Id screen (customer CST0003), wired in New with AddHandler; written like
' the toolbar handlers of the sibling registration screens.
Partial Friend Class f77CadJobId

    ''' <summary>
    ''' Button.Key picks the action. Any runtime error in any branch jumps to erroRotina.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo erroRotina
        Dim sDesc As String

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                ' Without the insert privilege the click ends here and the screen is left
                ' unchanged.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                sLimpaTela()
                ' lfLoading is set only while the code field is cleared and re-enabled. EDITA and
                ' CANCELA use the same bracket.
                lfLoading = True
                txCodigoJobId.Text = ""
                txCodigoJobId.Enabled = True
                lfLoading = False
                ' 1: SALVA inserts a new Job Id.
                lfModoEdicao = 1
                ' Each mode sets its own toolbar pattern. CANCELA restores the one used at rest.
                CRTBAR1.CR_SetBarra("2221102")
                txCodigoJobId.SetFocus()

            Case "EDITA"
                ' Editing needs a code already on screen. Mode 0 makes SALVA save over the shown
                ' Job Id.
                If Trim(txCodigoJobId.Text) = "" Then Exit Sub
                lfLoading = True
                sMostraJobId()
                lfLoading = False
                lfModoEdicao = 0
                CRTBAR1.CR_SetBarra("2212102")

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivExclui, 0) Then Exit Sub
                ' A non-numeric code ends the delete silently, before any confirmation is asked.
                If Not IsNumeric(txCodigoJobId.Text) Then Exit Sub
                ' The second button, No, is the default, so pressing Enter does not delete.
                If CR77Lib.oErr.CR_ExibeErros(12, "", vbYesNo + vbQuestion + vbDefaultButton2, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub
                With oCadJobId
                    .CodigoJobId = CShort(txCodigoJobId.Text)
                    .Exclui()
                    ' Only return 0 writes the audit entry and resets the screen. Any other value
                    ' leaves the screen as it was.
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Job Id/Exclui/Job Id: " & txCodigoJobId.Text)
                        ' Clicking CANCELA through the toolbar reuses its reset of fields and
                        ' toolbar. The list is then reloaded.
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CANCELA)
                        sBuscaJobId()
                    End If
                End With

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                ' A numeric code outside the Short range still passes this check, but CShort below
                ' then overflows into erroRotina.
                If Not IsNumeric(Trim(txCodigoJobId.Text)) Then
                    CR77Lib.oErr.CR_ExibeErros(674, "", vbCritical, "Crítica", 1)
                    txCodigoJobId.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenominacao.Text) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(674, "", vbCritical, "Crítica", 1)
                    txDenominacao.SetFocus()
                    Exit Sub
                End If
                ' The description (up to 1490 characters) is kept in six columns of 250.
                sDesc = txDescricao.Text
                With oCadJobId
                    .CodigoJobId = CShort(Trim(txCodigoJobId.Text))
                    .Denominacao = Trim(txDenominacao.Text)
                    ' For example, a 600-character text fills Descricao1 and Descricao2 with 250
                    ' each and Descricao3 with 100. Mid past the end gives "", so Descricao4 to
                    ' Descricao6 are empty.
                    .Descricao1 = Mid(sDesc, 1, 250)
                    .Descricao2 = Mid(sDesc, 251, 250)
                    .Descricao3 = Mid(sDesc, 501, 250)
                    .Descricao4 = Mid(sDesc, 751, 250)
                    .Descricao5 = Mid(sDesc, 1001, 250)
                    .Descricao6 = Mid(sDesc, 1251, 250)
                    .ExtraHourControl = If(chkExtraHourControl.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
                    .BuscaChave()
                    .Salva(lfModoEdicao)
                    ' A return above 2 is shown as an error using that number. A return of 1 or 2
                    ' ends with no message or audit and keeps the entered data on screen.
                    If .Retorno > 2 Then
                        CR77Lib.oErr.CR_ExibeErros(.Retorno, "", vbCritical, "Salva", 1)
                        Exit Sub
                    End If
                    If .Retorno = 0 Then
                        ' The audit entry says Inclui when lfModoEdicao is 1 and Edita for any
                        ' other value.
                        CR77Lib.oAudit.CR_Registra("Job Id/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Job Id: " & CStr(.CodigoJobId))
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CANCELA)
                        sBuscaJobId()
                    End If
                End With

            Case "CANCELA"
                sLimpaTela()
                lfLoading = True
                txCodigoJobId.Text = ""
                txCodigoJobId.Enabled = True
                lfLoading = False
                CRTBAR1.CR_SetBarra("1222201")

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivImprime, 0) Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                ' An empty selection formula puts no record filter on the report.
                Report1.SelectionFormula = ""
                ' Apostrophes are doubled so the company name stays inside the quoted formula
                ' literal. For example, A'B is written as 'A''B'.
                Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcjobi", False, 0)
                ' When Action fails, the report manager's own code and message are shown.
                If Not Report1.Action(1) Then
                    CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End Select
        ' This keeps the normal path from falling into erroRotina.
        Exit Sub
erroRotina:
        ' The pointer is reset here because an error inside IMPRIME can arrive while the hourglass
        ' is showing.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
    End Sub
End Class
