' Loads a person's salary-history records from oHistSal into the gratification grid (grGrat) and
' the salary grid (grCot), and handles clicks on the remuneration grid (grRem), picklist results,
' tab changes and edits to the form's fields. Both grid loaders use the same cursor pattern: set
' CR_aCodPessoa, open a set with CR_MontaSet, read fields until CR_oRetorno is nonzero, then
' advance with CR_LeProximo. Grid clicks and the tab handler pass the selected row and active tab
' to other screens through C_CES properties. The field Change handlers enable the Save and New
' toolbar buttons only when lfLoading is False, so filling the form from code does not mark it as
' edited.
Imports VBLibrary
Imports VBLibrary.MSFlexGridLib
Imports VBLibrary.VBRUN
Imports CRHstSal80
Imports CRToolBar80
Imports CRSegMgr80

Partial Class f77HistoricoSalarialNew
    Inherits VBLibrary.VB6Form


#Region "Métodos Privados"

    ''' <summary>
    ''' Fills grGrat with every gratification record for lCodPessoa, one row per record, starting at
    ''' row 1 so row 0 is left untouched.
    ''' </summary>
    Private Sub sMostraGridGF()

        On Error GoTo Trata_Erro

        Me.MousePointer = MousePointerConstants.vbHourglass

        With grGrat
            ' Setting Rows to 1 first drops all earlier data rows, then the grid is resized so
            ' that blank rows fill its visible height (for example, a height of 2350 gives 10
            ' rows).
            .Rows = 1 : .Rows = .Height / 235
        End With

        Dim i As Short
        With oHistSal
            .CR_aCodPessoa = lCodPessoa

            .CR_MontaSet(crEnumHSSelectSet.SelecionaGratificacoes, crEnumHSModoSet.Histórico)
            i = 1
            ' The loop stops as soon as CR_oRetorno is nonzero, so if the set is empty no row is
            ' written and the blank grid stays as sized above.
            Do Until .CR_oRetorno <> 0
                grGrat.Row = i
                grGrat.Col = 0 : grGrat.ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)

                grGrat.Col = 1 : grGrat.ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = .CR_aCodMotivo

                grGrat.Col = 2 : grGrat.ColAlignment(2) = AlignmentSettings.flexAlignLeftBottom
                grGrat.Text = CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(.CR_aCodMotivo))

                grGrat.Col = 3 : grGrat.ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = .CR_aHGCodGratificacao

                grGrat.Col = 4 : grGrat.ColAlignment(4) = AlignmentSettings.flexAlignLeftBottom
                grGrat.Text = .CR_aHGDenominacao

                grGrat.Col = 5 : grGrat.ColAlignment(5) = AlignmentSettings.flexAlignRightCenter
                grGrat.Text = VB6Methods.Format6(.CR_aHGValorGratificacao, "#,##0.00", 0, 0)

                grGrat.Col = 6 : grGrat.ColAlignment(6) = AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = .CR_aHGCodTabela

                grGrat.Col = 7 : grGrat.ColAlignment(7) = AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = VB6Methods.Format6(.CR_aHGDataVigencia, "dd/mm/yyyy", 0, 0)

                grGrat.Col = 8 : grGrat.ColAlignment(8) = AlignmentSettings.flexAlignRightCenter
                grGrat.Text = VB6Methods.Format6(.CR_aHGVariacaoPercentual, "#,##0.00", 0, 0)

                i = i + 1
                ' Keeps one empty row after the last filled one: with Rows = 10, filling row 9
                ' makes i = 10, which is greater than 9, so Rows becomes 11.
                If i > grGrat.Rows - 1 Then grGrat.Rows = i + 1

                .CR_LeProximo(crEnumHSSelectSet.SelecionaGratificacoes)

                ' Lets the form handle pending messages between records, so a long history does
                ' not freeze the window.
                VB6Methods.DoEvents6()
            Loop
        End With

Sair:
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

' Shows the error and resumes at Sair, so the hourglass pointer is always reset.
Trata_Erro:
        Dim x As Short
        x = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Grade de Gratificações", 0)
        Resume Sair

    End Sub

    ''' <summary>
    ''' Fills grCot with salary records for lCodPessoa, in one or two passes depending on
    ''' CR77LibLogin.HSIS.CustomID; i keeps counting across passes, so a second pass adds rows below
    ''' the first.
    ''' </summary>
    Private Sub sMostraGridSL()

        On Error GoTo Trata_Erro

        Dim i As Short
        Dim j As Short
        Dim wExibir As Boolean
        Dim Temp1, Temp2, Temp3, Temp4, Temp5 As String

        Temp1 = ""
        Temp2 = ""
        Temp3 = ""
        Temp4 = ""
        Temp5 = ""

        Me.MousePointer = MousePointerConstants.vbHourglass

        With grCot
            ' Turns off repainting while the cells are written; Sair turns it back on, even after
            ' an error.
            .Redraw = False
            .Rows = 1 : .Rows = .Height / 230
        End With

        i = 1 : j = 1

        ' With CustomID "CST0004DESATIVADO", this loop runs twice (j = 1 and 2) over the Histórico
        ' set; with any other ID it runs once over HistóricoNovo, because j is forced to 2 and
        ' then becomes 3.
        Do

            With oHistSal
                ' CR_MontaSet is called again on each pass, so the second pass rereads the set
                ' from its first record.
                .CR_aCodPessoa = lCodPessoa

                If CR77LibLogin.HSIS.CustomID <> "CST0004DESATIVADO" Then
                    .CR_MontaSet(crEnumHSSelectSet.SelecionaTodos, crEnumHSModoSet.HistóricoNovo)
                Else
                    .CR_MontaSet(crEnumHSSelectSet.SelecionaTodos, crEnumHSModoSet.Histórico)
                End If

                ' Records that fail the date filter are skipped, but the cursor still advances.
                Do Until .CR_oRetorno <> 0

                    If CR77LibLogin.HSIS.CustomID = "CST0004DESATIVADO" Then
                        ' DateDiff is the number of days from the change date to 01/07/1994. Pass
                        ' 1 shows dates on or after the cutoff, and pass 2 shows earlier dates.
                        ' For example, 15/03/1990 gives a positive count, so it is hidden in pass
                        ' 1 and shown in pass 2, while 01/07/1994 gives 0, so it is shown only in
                        ' pass 1.
                        If j = 2 Then
                            'A data do histórico salarial deve começar em 01/07/1994,
                            'quando foi implantado o desconto do imposto de renda
                            If VB6VariantMethods.DateDiff6("d", .CR_aDataAlteracao, VB6Methods.CDate6(VB6Methods.Format6("01/07/1994", "dd/mm/yyyy", 0, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                                wExibir = False
                            Else
                                wExibir = True
                            End If
                        Else
                            If VB6VariantMethods.DateDiff6("d", .CR_aDataAlteracao, VB6Methods.CDate6(VB6Methods.Format6("01/07/1994", "dd/mm/yyyy", 0, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
                                wExibir = False
                            Else
                                wExibir = True
                            End If
                        End If
                    Else
                        wExibir = True
                    End If

                    If wExibir Then
                        grCot.Row = i
                        grCot.Col = 0 : grCot.ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)

                        grCot.Col = 1 : grCot.ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = .CR_aCodMotivo

                        grCot.Col = 2 : grCot.ColAlignment(2) = AlignmentSettings.flexAlignLeftBottom
                        grCot.Text = CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(.CR_aCodMotivo))

                        grCot.Col = 3 : grCot.ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = .CR_aHSCodCargo

                        grCot.Col = 4 : grCot.ColAlignment(4) = AlignmentSettings.flexAlignLeftBottom
                        grCot.Text = .CR_aHSDenominacao

                        grCot.Col = 5 : grCot.ColAlignment(5) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = .CR_aHSCodGrupo

                        grCot.Col = 6 : grCot.ColAlignment(6) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = .CR_aHSCodClasse

                        grCot.Col = 7 : grCot.ColAlignment(7) = AlignmentSettings.flexAlignCenterCenter
                        ' A level number of 0 is shown as an empty cell, not as "0".
                        If .CR_aHSNroNivel = 0 Then
                            grCot.Text = ""
                        Else
                            grCot.Text = CStr(.CR_aHSNroNivel)
                        End If

                        grCot.Col = 8 : grCot.ColAlignment(8) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = .CR_aHSCodTabela

                        grCot.Col = 9 : grCot.ColAlignment(9) = AlignmentSettings.flexAlignCenterCenter
                        grCot.Text = VB6Methods.Format6(.CR_aHSDataVigencia, "dd/mm/yyyy", 0, 0)

                        grCot.Col = 10 : grCot.ColAlignment(10) = AlignmentSettings.flexAlignRightCenter
                        grCot.Text = VB6Methods.Format6(.CR_aHSValorSalario, "#,##0.00", 0, 0)

                        ' When IdDataAltOriginal is set, column 11 shows the original change date
                        ' that the lookup puts into Temp1; otherwise column 11 repeats the change
                        ' date from column 0.
                        If IdDataAltOriginal Then
                            CR77Lib.oModObj.CR_f77HistSalBuscaDataAltOriginal(lCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, Temp1)

                            grCot.Col = 11 : grCot.ColAlignment(11) = AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = VB6Methods.Format6(Temp1, "dd/mm/yyyy", 0, 0)
                        Else
                            grCot.Col = 11 : grCot.ColAlignment(11) = AlignmentSettings.flexAlignCenterCenter
                            grCot.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)
                        End If

                        grCot.Col = 12 : grCot.ColAlignment(12) = AlignmentSettings.flexAlignRightCenter
                        grCot.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00", 0, 0)

                        ' Only for CustomID "CST0139": the document lookup overwrites Temp1 and
                        ' fills columns 13 to 16. Adding & "" turns an empty (Nothing) result into
                        ' an empty string.
                        If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                            CR77Lib.oModObj.CR_f77BuscaHistSalarialDocumentos(lCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, Temp1, Temp2, Temp3, Temp4, Temp5)

                            grCot.Col = 13 : grCot.ColAlignment(13) = AlignmentSettings.flexAlignCenterCenter : grCot.Text = Temp1 & ""
                            ' The document-date cell is cleared first and written only when Temp3
                            ' holds a valid date, so a non-date value leaves the cell blank.
                            grCot.Col = 14 : grCot.ColAlignment(14) = AlignmentSettings.flexAlignCenterCenter : grCot.Text = "" : If CR77Lib.oLib.CR_fIsDate(Temp3) Then grCot.Text = VB6Methods.Format6(Temp3, "dd/mm/yyyy", 0, 0) & "" ' Data do documento
                            grCot.Col = 15 : grCot.ColAlignment(15) = AlignmentSettings.flexAlignCenterCenter : grCot.Text = Temp2 & ""
                            grCot.Col = 16 : grCot.ColAlignment(16) = AlignmentSettings.flexAlignCenterCenter : grCot.Text = Temp4 & ""
                        End If

                        i = i + 1
                        ' Same growth rule as in the gratification grid: one blank row is always
                        ' kept after the last row shown.
                        If i > grCot.Rows - 1 Then grCot.Rows = i + 1
                    End If
                    .CR_LeProximo(crEnumHSSelectSet.SelecionaTodos)

                    VB6Methods.DoEvents6()
                Loop
            End With

            ' Any CustomID other than "CST0004DESATIVADO" skips the second pass.
            If CR77LibLogin.HSIS.CustomID <> "CST0004DESATIVADO" Then
                j = 2
            End If

            j = j + 1

        Loop While j <= 2

Sair:
        grCot.Redraw = True

        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Dim x As Short
        x = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Sair
        Resume

    End Sub

#End Region

#Region "Tratamento de eventos - GRADE REMUNERAÇÃO"

    ''' <summary>
    ''' If the clicked row has no date in column 0, the click acts as the New button. Otherwise the
    ''' row's date and motive are stored in C_CES for other screens, the toolbar is switched to its
    ''' row-selected layout, and CRMATR1 is locked.
    ''' </summary>
    Private Sub grRem_Click() Handles grRem.Click

        Me.grRem.Col = 0
        If Trim(grRem.Text) = "" Then
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBNovo)
        Else
            C_CES.P_hslData = grRem.Text
            grRem.Col = 1
            C_CES.p_hslMotivo = grRem.Text
            CRTBAR1.CR_SetBarra("2112101")
            CRMATR1.CR_iBloqueado = True
            ' Mantém a linha devidamente marcada
            grRem.Col = 0
            grRem.ColSel = 3
        End If


    End Sub

    ''' <summary>
    ''' Runs only if the user has the include-record privilege; without it nothing happens apart
    ''' from resetting the pointer.
    ''' </summary>
    Private Sub grRem_DblClick() Handles grRem.DblClick

        On Error GoTo Trata_Erro

        Me.MousePointer = MousePointerConstants.vbHourglass

        If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPodeIncluirRegistro, 0) Then
            ' Não faz nada
        Else
            Me.grRem.Col = 0
            If Trim(grRem.Text) = "" Then
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBNovo)
            Else
                C_CES.P_hslData = grRem.Text
                grRem.Col = 1
                C_CES.p_hslMotivo = grRem.Text
                ' Sends mode 0 to the editor through C_CES and opens it modally (Show with 1), so
                ' the next lines run only after the editor closes.
                C_CES.P_ModoOperacao = 0
                f76HistSalRemCompEdita.Show(1, Nothing)
                VB6Methods.DoEvents6()
                ' The grid is reloaded only when the editor returns a nonzero P_CodRetorno. New is
                ' clicked in either case, which resets the form after editing.
                If C_CES.P_CodRetorno <> 0 Then
                    sMostraGridRC()
                End If
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBNovo)
            End If
        End If

Sair:
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Dim x As Short
        x = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Sair

    End Sub

#End Region

#Region "Picklists"

    ''' <summary>
    ''' Indice says which picklist was used and Status says whether a value was chosen. Retorno1 is
    ''' usually a code and Retorno2 a description, while Retorno3 holds a date or an amount that is
    ''' formatted before display.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Errors are ignored here, so a failed SetFocus or an empty return does not interrupt the
        ' event, and the pointer reset at the end still runs.
        On Error Resume Next

        If Status Then
            Select Case Indice
                Case 0
                    txMotivoAlter.Text = PL1.Retorno1
                    lblHSMotivo.Caption = PL1.Retorno2
                Case 1
                    txCodCargo.Text = PL1.Retorno1
                    txDenomCargo.Text = PL1.Retorno2
                    ' Choosing a position enables the level and class fields, which depend on it.
                    txNroNivel.Enabled = True
                    txClasse.Enabled = True
                Case 2
                    txCodGrupo.Text = PL1.Retorno1
                    ' Choosing a group enables picklist buttons 3 and 6.
                    cmdPLst(3).Enabled = True
                    cmdPLst(6).Enabled = True
                Case 3
                    txCodTabela.Text = PL1.Retorno1
                    txeDataVigencia.Text = VB6Methods.Format6(PL1.Retorno3, "dd/mm/yyyy", 0, 0)
                Case 4
                    txCodEmpresa.Text = PL1.Retorno1
                Case 5
                    txNroFilial.Text = PL1.Retorno1
                Case 6
                    txClasse.Text = PL1.Retorno2
                Case 7
                    txHGCodTab.Text = PL1.Retorno1
                    txHGDataVigencia.Text = VB6Methods.Format6(PL1.Retorno3, "dd/mm/yyyy", 0, 0)
                Case 8
                    txHGCodGratif.Text = PL1.Retorno1
                    txHGDenomGratif.Text = PL1.Retorno2
                    txHGValor.Text = VB6Methods.Format6(PL1.Retorno3, "#,#00.00", 0, 0)
                Case 9
                    txHGCodMotivo.Text = PL1.Retorno1
                    lblHGMotivo.Caption = PL1.Retorno2
                Case 10
                    txHGCodEmpresa.Text = PL1.Retorno1
                Case 11
                    txHGNroFilial.Text = PL1.Retorno1
                Case 12
                    txTipoDocumento.Text = PL1.Retorno1
                    lblTipoDocumento.Caption = PL1.Retorno2
            End Select
        Else
            ' When the picklist is cancelled, only the company fields (4, 10) and branch fields
            ' (5, 11) are cleared and given focus; any other cancel leaves the fields unchanged.
            Select Case Indice
                Case 4, 10
                    If Indice = 4 Then
                        txCodEmpresa.Text = ""
                        txCodEmpresa.SetFocus
                    Else
                        txHGCodEmpresa.Text = ""
                        txHGCodEmpresa.SetFocus
                    End If
                Case 5, 11
                    If Indice = 5 Then
                        txNroFilial.Text = ""
                        txNroFilial.SetFocus
                    Else
                        txHGNroFilial.Text = ""
                        txHGNroFilial.SetFocus
                    End If
            End Select
        End If

        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Forwards the picklist's own error details, including its Tipo, to the shared error display,
    ''' and clears the hourglass that the picklist may have left.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Dim x As Short

        x = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)

        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

#End Region

#Region "Bloco de Tratamento de Abas"

    ''' <summary>
    ''' The toolbar layout depends on whether Cancel is active, which keeps an edit in progress
    ''' cancellable after switching tabs.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.crTBCancela) = True Then
            CRTBAR1.CR_SetBarra("1222201")
        Else
            CRTBAR1.CR_SetBarra("1222202")
        End If
        ' Stores the active tab in C_CES; any tab index above 2 is stored as 3.
        If SSTab1.Tab = 0 Then
            C_CES.P_hslTabAtiva = 0
        ElseIf SSTab1.Tab = 1 Then
            C_CES.P_hslTabAtiva = 1
        ElseIf SSTab1.Tab = 2 Then
            C_CES.P_hslTabAtiva = 2
        Else
            C_CES.P_hslTabAtiva = 3
        End If
        VB6Methods.DoEvents6()

    End Sub

#End Region

#Region "Data de alteração original"


    Private Sub txeDataAltOriginal_Change() Handles txeDataAltOriginal.Change
    End Sub

#End Region

    ''' <summary>
    ''' Like the other Change handlers below: an edit made by the user enables Save and New, while
    ''' changes made while lfLoading is True leave the toolbar as it is.
    ''' </summary>
    Private Sub txeDataDocumento_Change() Handles txeDataDocumento.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If
    End Sub

    Private Sub txhgcodmotivo_Change() Handles txHGCodMotivo.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If
    End Sub

    Private Sub txHGNroMatricula_Change() Handles txHGNroMatricula.Change

        If lfLoading = True Then
        Else
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If

    End Sub

    Private Sub txHGNroRegistro_Change() Handles txHGNroRegistro.Change

        If lfLoading = True Then
        Else
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If

    End Sub

    Private Sub txHGDenomGratif_Change() Handles txHGDenomGratif.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If
    End Sub

    Private Sub txHGValor_Change() Handles txHGValor.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If
    End Sub

    Private Sub txHGDataVigencia_Change() Handles txHGDataVigencia.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBGrava, crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBNovo, crEnumTBBotaoStatus.crTBHabilitado)
        End If
    End Sub

End Class
