' Event handlers for the salary maintenance form. Grid, picklist and tab events copy the chosen
' values into the form's fields and into shared objects such as C_CES and oHistSal. Each one then
' drives the toolbar through CRTBAR1, either by passing a state string to CR_SetBarra or by
' simulating a button click. The lfLoading flag keeps field changes made during loading from
' altering the toolbar, and the picklist handlers reset the mouse pointer when they finish.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VBRUN

Partial Friend Class f76ManutSalarialIndivNew
    Inherits VBLibrary.VB6Form

    ' Note: Methods and Properties are not usable until after the call to CR_Login


    Private Sub grCot_DblClick() Handles grCot.DblClick
        ' Each .Text read returns the cell in the current .Col, so the column is set before every
        ' read.
        With grCot
            .Col = 0
            ' An empty code in column 0 sends the double-click to the modify button instead of the
            ' delete path.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbModificar)
            Else
                txCodGratif.Text = .Text
                .Col = 2
                txCodTab.Text = .Text
                .Col = 3
                txDtVig.Text = .Text
                ' Columns 0 to 4 of the row are highlighted before the delete button is clicked,
                ' so the row to be removed is visible.
                .Col = 0
                .ColSel = 4
                .HighLight = 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbExcluir)
            End If
        End With
    End Sub


    Private Sub mskDtFimConf_Change() Handles mskDtFimConf.Change
        ' Masked fields filled by code while lfLoading is set must not change the toolbar state.
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("202110")
    End Sub

    Private Sub mskDtIncConf_Change() Handles mskDtIncConf.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("202110")
    End Sub


    Private Sub mskDtInicioConf_Change() Handles mskDtInicioConf.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("202110")
    End Sub


    Private Sub optTipo_Click(ByRef Index As Short)
        ' Option 0 rebuilds the ranges and clears the RTG index label. Any other option builds the
        ' RTG view instead.
        If optTipo(0).Value Then
            sMontaFaixas()
            lblIndiceRTG.Caption = ""
        Else
            sMontaRTG()
        End If
    End Sub


    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Indice says which picklist returned. Nothing is copied when Status is False, but the
        ' pointer is still reset.
        If Status Then
            Select Case Indice
                Case 0
                    ' A position is rejected only when the link check fails and lfBenefPorCargo is
                    ' set. The code goes through Val and CStr, so a returned "007" is checked as
                    ' "7".
                    If Not CR77Lib.oModObj.CR_f76GetBenefGeralVincCargo(CR77Lib.P_EmpBenef, CR77Lib.P_EmpCargo, CStr(VB.Val(PL1.Retorno1)), lCodPessoa) And lfBenefPorCargo Then
                        CR77Lib.oErr.CR_Msg(571, 16, "Crítica")
                        'UPGRADE_WARNING: Screen property Screen.MousePointer has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        ' Exit Sub skips the pointer reset at the end, so the line above does it.
                        Exit Sub
                    Else
                        txCargo.Text = PL1.Retorno1
                        ' The code and denomination are copied into C_CES so the shared object
                        ' matches the fields before sBuscaDadosCargo runs.
                        C_CES.P_crgCodCargo = txCargo.Text
                        lblCargo.Caption = PL1.Retorno2
                        C_CES.P_crgDenominacao = lblCargo.Caption
                        sBuscaDadosCargo()
                    End If

                Case 1
                    txCodTab.Text = PL1.Retorno1
                    txDtVig.Text = PL1.Retorno3
                    ' Picklist 2 becomes usable only once a table and validity date are filled.
                    cmdPList(2).Enabled = True

                Case 2
                    txCodGratif.Text = PL1.Retorno1
                    txDenom.Text = PL1.Retorno2
                    'UPGRADE_WARNING: Couldn't resolve default property of object PL1.Retorno3. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txValorGratif.Text = VB6Methods.Format6(PL1.Retorno3, "#,##0.00", 0, 0)

                Case 3
                    txCodRub.Text = PL1.Retorno1
                    ' The rubric change is saved through oHistSal only in edit mode and after the
                    ' user answers Yes. It is keyed by person, table, gratification and validity
                    ' date.
                    If liModoEdicao = crEnumModoEdicao.crEdicao Then
                        If CR77Lib.oErr.CR_ExibeErros(685, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                            With oHistSal
                                .CR_aCodPessoa = lCodPessoa
                                .CR_aHGCodTabela = txCodTab.Text
                                .CR_aHGCodGratificacao = txCodGratif.Text
                                .CR_aHGDataVigencia = txDtVig.Text
                                .CR_aHGCodRubrica = txCodRub.Text
                                .CR_AlteraCodRubrica()
                            End With
                        End If
                    End If

                Case 11
                    txCodLotacao.Text = PL1.Retorno1

                Case 15
                    txCodSind.Text = PL1.Retorno1

                Case 16
                    ' Joining with "" gives an empty string when the picklist returns Nothing.
                    txTipoDocumento.Text = "" & PL1.Retorno1
                    lblTipoDocumento.Caption = "" & PL1.Retorno2

            End Select
        End If
        'UPGRADE_WARNING: Screen property Screen.MousePointer has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub


    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim liRet As Short
        ' The picklist error is shown with its code and description, and the pointer is reset so
        ' it does not stay busy.
        liRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        'UPGRADE_WARNING: Screen property Screen.MousePointer has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub


    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If lfLoading Then Exit Sub
        ' Each tab sets liOperacao and its own toolbar state. Tab 2 also refills the grid, and tab
        ' 3 loads the schedule.
        Select Case SSTab1.Tab
            Case 2
                liOperacao = 1

                CRTBAR1.CR_SetBarra("10222")
                sMontaGrid()

            Case 3
                liOperacao = 3

                ' The first toolbar state is used only when the adjustment-approval option is 1
                ' and the And of the approval flag with the user level is true.
                If C_CES.C_Opcoes.AprovReajuste = 1 Then
                    If C_CES.I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel Then
                        CRTBAR1.CR_SetBarra("20202")
                    Else
                        CRTBAR1.CR_SetBarra("10202")
                    End If
                Else
                    CRTBAR1.CR_SetBarra("10202")
                End If

                sBuscaProgramacao()

            Case 0
                liOperacao = 0
                CRTBAR1.CR_SetBarra("000220")
                ' Without the alter privilege, picklist button 0 is disabled on this tab.
                If Not CR77Lib.CR_f76ChecaUsrPriv(C_CES.C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 1) Then
                    cmdPList(0).Enabled = False
                End If

            Case Else
                CRTBAR1.CR_SetBarra("0")
        End Select

    End Sub

End Class
