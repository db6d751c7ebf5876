' Toolbar of the positions screen (Cadastros > Cargos), wired in the designer with AddHandler;
' written like the toolbar handlers of the sibling registration screens, on o76CadCargos.
Partial Friend Class f76CargoCadastro

    ''' <summary>False until the first listing; Form_Load asks for it through the toolbar.</summary>
    Private lfListado As Boolean

    ''' <summary>
    ''' Runs the action for the clicked button's Key. Any runtime error jumps to Erro_Clicado, and a
    ''' key not listed falls through the Select without doing anything.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo Erro_Clicado

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                ' Without the include privilege the click is ignored here.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                sLimpaCampos()
                ' Mode 1 marks an insert. SALVA passes it to Salva and uses it to pick "Inclui"
                ' for the audit text.
                liModoEdicao = 1
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                ' The code field is editable only when including; EDITA disables it, so an
                ' existing position keeps its code.
                txCodCargo.Enabled = True
                CRTBAR1.CR_SetBarra("2221102")
                txCodCargo.SetFocus()

            Case "EDITA"
                ' Editing works on sCodCargo, the position currently chosen; with none chosen the
                ' click does nothing.
                If sCodCargo = "" Then Exit Sub
                sLimpaCampos()
                ' Set again after sLimpaCampos, because sLimpaCampos ends by resetting lfLoading
                ' to False. It stays True while the record is copied into the controls and is
                ' cleared after the With even when the lookup fails.
                lfLoading = True
                With oCargo
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodCargo = sCodCargo
                    .TodosCargos = False
                    .TotalSet = False
                    .MontaSet()
                    ' The fields are filled and the frame enabled only on Retorno 0; on any other
                    ' return the cleared fields stay and the frame keeps its previous state.
                    If .Retorno = 0 Then
                        txCodCargo.Text = .CodCargo
                        txDenom.Text = .Denominacao
                        txCodCBO.Text = .CodCBO
                        txCodCBO2002.Text = .CodCBO2002
                        txDenomEstr.Text = .DenomEstrangeira
                        chkMenorAprendiz.Value = .MenorAprendiz
                        chkHabilitado.Value = .HABILITADO
                        chkElegivelFuncConf.Value = .ElegivelFuncConf
                        chkNIntegraESocial.Value = .NIntegraESocial
                        chkESindCargoPublico.Value = If(.ESindCargoPublico = 1, 1, 0)
                        chkESindCarreiraPublica.Value = If(.ESindCargoPublico = 2, 1, 0)
                        txCarreira.Text = .Carreira
                        lblCarreira.Caption = CR77Lib.oModObj.CR_f76GetNomeCargo(CR77Lib.P_EmpCargo, .Carreira)
                        txNrLei.Text = .NrLei
                        txeESDtLei.Text = .ESDtLei
                        ' Option groups are set from 1-based values, where 0 clears the whole
                        ' group; fOpcao reads them back the same way.
                        sSetaOpcao(opSitCargo, .SitCargo) : sSetaOpcao(opContagemEsp, .ContagemEsp)
                        sSetaOpcao(opDedicExcl, .DedicExcl) : sSetaOpcao(opAcumCargo, .AcumCargo)
                        liModoEdicao = 0
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        txCodCargo.Enabled = False
                        CRTBAR1.CR_SetBarra("2212101")
                    End If
                End With
                lfLoading = False

            Case "EXCLUI"
                ' Deleting needs the delete privilege, a chosen position and a Yes on a
                ' confirmation whose default button is the second one.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivExclui, 0) Then Exit Sub
                If sCodCargo = "" Then Exit Sub
                If CR77Lib.oErr.CR_ExibeErros(12, "", vbYesNo + vbQuestion + vbDefaultButton2, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub
                With oCargo
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodCargo = sCodCargo
                    .Exclui()
                    ' The deletion is audited and the grid reloaded only on Retorno 0.
                    If .Retorno = 0 Then
                        CR77Lib.oAudit.CR_Registra("Cargos/Exclui/Cargo: " & sCodCargo)
                        sMostraGrid()
                    End If
                End With

            Case "SALVA"
                ' The include privilege is checked for both inserts and edits.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivInclui, 0) Then Exit Sub
                ' Code and name are required. Both use message 674, and focus goes to whichever
                ' field is empty.
                If Trim(txCodCargo.Text) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(674, "", vbCritical, "Crítica", 1)
                    txCodCargo.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenom.Text) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(674, "", vbCritical, "Crítica", 1)
                    txDenom.SetFocus()
                    Exit Sub
                End If
                ' The law date is optional: an empty mask passes, but typed digits must form a
                ' valid date once the mask literals are included.
                If Trim(txeESDtLei.ClipText) <> "" And Not IsDate(txeESDtLei.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    txeESDtLei.SetFocus()
                    Exit Sub
                End If
                ' The trimmed code becomes the current position, so the audit text and later EDITA
                ' or EXCLUI clicks use the saved record.
                sCodCargo = Trim(txCodCargo.Text)
                With oCargo
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodCargo = sCodCargo
                    .Denominacao = Trim(txDenom.Text)
                    .CodCBO = Trim(txCodCBO.Text)
                    .CodCBO2002 = Trim(txCodCBO2002.Text)
                    .DenomEstrangeira = Trim(txDenomEstr.Text)
                    .MenorAprendiz = chkMenorAprendiz.Value
                    .HABILITADO = chkHabilitado.Value
                    .ElegivelFuncConf = chkElegivelFuncConf.Value
                    .NIntegraESocial = chkNIntegraESocial.Value
                    ' The second checkbox wins. If both are ticked the stored value is 2;
                    ' otherwise it is the first checkbox's 0 or 1.
                    .ESindCargoPublico = If(chkESindCarreiraPublica.Value = 1, 2, chkESindCargoPublico.Value)
                    .Carreira = Trim(txCarreira.Text)
                    .NrLei = Trim(txNrLei.Text)
                    ' An untouched mask is stored as "" rather than as its formatted placeholder
                    ' text.
                    .ESDtLei = If(Trim(txeESDtLei.ClipText) = "", "", txeESDtLei.FormattedText)
                    .SitCargo = fOpcao(opSitCargo) : .ContagemEsp = fOpcao(opContagemEsp)
                    .DedicExcl = fOpcao(opDedicExcl) : .AcumCargo = fOpcao(opAcumCargo)
                    .BuscaChave()
                    .Salva(liModoEdicao)
                    ' A Retorno above 2 is shown as an error code and stops the save. A Retorno of
                    ' 0 is audited and the grid is reloaded. A Retorno of 1 or 2 ends with no
                    ' message from here.
                    If .Retorno > 2 Then
                        CR77Lib.oErr.CR_ExibeErros(.Retorno, "", vbCritical, "Salva", 1)
                        Exit Sub
                    End If
                    If .Retorno = 0 Then
                        ' In insert mode with code 0012 the audit text is "Cargos/Inclui/Cargo:
                        ' 0012".
                        CR77Lib.oAudit.CR_Registra("Cargos/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Cargo: " & sCodCargo)
                        sMostraGrid()
                    End If
                End With

            Case "CANCELA"
                ' The search button of Form_Load shares this index: the first click lists.
                If Not lfListado Then
                    ' This is set before listing, so only the very first CANCELA lists and every
                    ' later one cancels the edit.
                    lfListado = True
                    sMostraGrid()
                    Exit Sub
                End If
                ' Cancelling clears the fields, returns to mode 0 and disables the frame under the
                ' "<>" caption.
                sLimpaCampos()
                liModoEdicao = 0
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                CRTBAR1.CR_SetBarra("1222201")

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CR77Lib.crPrivImprime, 0) Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                ' Restricts the report to the positions company, with quotes doubled so a name
                ' like O'X becomes 'O''X'. When chkCargosAtivos is ticked, only rows with
                ' Habilitado = 0 are added.
                Report1.SelectionFormula = "{CES_CARGO.CodEmpresa} = '" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'" & _
                    If(chkCargosAtivos.Value = 1, " and {CES_CARGO.Habilitado} = 0", "")
                Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rccarg", False, 0)
                ' A failed print shows the report's own error code and message; the pointer is
                ' restored in both cases.
                If Not Report1.Action(1) Then
                    CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End Select
        Exit Sub
Erro_Clicado:
        ' Restores the pointer because IMPRIME may have set the hourglass before the error.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
    End Sub

    ''' <summary>Clears the edit fields without turning on Save and Cancel.</summary>
    Private Sub sLimpaCampos()
        lfLoading = True
        ' Clears more controls than EDITA fills, such as txCodJobID and chkIdSecretaria, so those
        ' stay blank after a record is loaded.
        txCodCargo.Text = "" : txDenom.Text = "" : txCodCBO.Text = "" : txCodCBO2002.Text = ""
        txDenomEstr.Text = "" : txCodJobID.Text = "" : lbnomejobid.Caption = ""
        txCarreira.Text = "" : lblCarreira.Caption = "" : txNrLei.Text = "" : txeESDtLei.Text = ""
        chkIdSecretaria.Value = 0 : chkMenorAprendiz.Value = 0 : chkHabilitado.Value = 0
        chkElegivelFuncConf.Value = 0 : chkElegivelAvalCompet.Value = 0 : chkElegivelAvalMetas.Value = 0
        chkNIntegraESocial.Value = 0 : chkDescansoAdicional.Value = 0
        chkESindCargoPublico.Value = 0 : chkESindCarreiraPublica.Value = 0
        sSetaOpcao(opSitCargo, 0) : sSetaOpcao(opContagemEsp, 0)
        sSetaOpcao(opDedicExcl, 0) : sSetaOpcao(opAcumCargo, 0)
        lfLoading = False
    End Sub

    ''' <summary>
    ''' Ticks option i (0-based) only when i + 1 equals pValor and clears all the others. With 0, or
    ''' a value above Count, every option is cleared; pValor 2 in a three-option group ticks index
    ''' 1.
    ''' </summary>
    Private Sub sSetaOpcao(ByVal pOpcoes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton), ByVal pValor As Short)
        Dim i As Short
        For i = 0 To pOpcoes.Count - 1
            pOpcoes(i).Value = (i + 1 = pValor)
        Next i
    End Sub

    ''' <summary>The option picked, 1 for the first, 0 when none (as sSetaOpcao takes it).</summary>
    Private Function fOpcao(ByVal pOpcoes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)) As Short
        Dim i As Short
        For i = 0 To pOpcoes.Count - 1
            ' The first ticked option wins, so index 2 returns 3.
            If pOpcoes(i).Value Then Return i + 1
        Next i
        Return 0
    End Function
End Class
