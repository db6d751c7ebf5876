' Shows one line's stock per branch in a flex grid and runs insert, edit, delete and print from a
' toolbar. Insert and edit pass data through shared CRVTLib fields: the code sets the VT_lin*
' values and VT_ModoOperacao, opens the edit form modally, then reads VT_CodRetorno and VT_lin*
' back. It copies those values into oEstVlTr and calls Salva (1 for insert, 2 for edit), reloading
' the grid through sMostraGrid when Retorno is 0. Form_Load must set the database fields on
' oEstVlTr before the first grid fill. Grid row 0 is the header, and a blank column 0 means no
' data row is selected.
Option Strict Off
Option Explicit On
Imports VBLibrary
Imports CRToolBar80
Imports CRSegMgr80
Partial Friend Class f76VTEstoque
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Single record object used both to read (MontaSet/LeProximo) and to write (Salva/Exclui); its
    ''' key fields are overwritten before each call, so no state from a previous operation is relied
    ''' on.
    ''' </summary>
    Dim oEstVlTr As oVTEstoque = New oVTEstoque
    ''' <summary>
    ''' Privilege key passed to every CR_f76ChecaUsrPriv call; it is empty until Form_Load fills it.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim lErro As Short

        On Error GoTo Click_Err

        Select Case (Button.Key)
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPriIncluir, 0) Then Exit Sub
                ' Mode 1 goes with Salva(1) below; EDITA and double-click use mode 0 with
                ' Salva(2).
                CRVTLib.VT_ModoOperacao = 1
                MousePointer = VBRUN.MousePointerConstants.vbHourglass
                f76VTEstoqueEdita.Show(VBRUN.FormShowConstants.vbModal, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()
                ' A save happens only when the modal form leaves a nonzero VT_CodRetorno; zero
                ' skips the save entirely.
                If CRVTLib.VT_CodRetorno <> 0 Then
                    With oEstVlTr
                        .CodLinha = CRVTLib.VT_linCodLinha
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .NroFilial = CRVTLib.VT_linNroFilial
                        .Estoque = CRVTLib.VT_linEstoque
                        .Salva(1)
                        ' Retorno above 2 shows an error message, 0 reloads the grid, and 1 or 2
                        ' do neither.
                        If .Retorno > 2 Then
                            lErro = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                        ElseIf .Retorno = 0 Then
                            Call sMostraGrid()
                        End If
                    End With
                End If

            Case "EDITA"
                ' Column 0 of the current row holds the branch number; blank means an empty row,
                ' so the toolbar is reset through the cancel button instead.
                grCot.Col = 0
                If Trim(grCot.Text) = "" Then
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
                    Exit Sub
                End If
                ' Edit checks the same CRPriIncluir privilege as insert.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPriIncluir, 0) Then Exit Sub
                MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' CShort/CDbl on the grid text raise a runtime error on non-numeric text, which
                ' Click_Err reports.
                CRVTLib.VT_linNroFilial = CShort(grCot.Text)
                grCot.Col = 1
                CRVTLib.VT_linNomeFilial = grCot.Text
                grCot.Col = 2
                CRVTLib.VT_linEstoque = CDbl(grCot.Text)
                CRVTLib.VT_ModoOperacao = 0
                f76VTEstoqueEdita.Show(VBRUN.FormShowConstants.vbModal, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()
                If CRVTLib.VT_CodRetorno <> 0 Then
                    With oEstVlTr
                        .CodLinha = CRVTLib.VT_linCodLinha
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .NroFilial = CRVTLib.VT_linNroFilial
                        .Estoque = CRVTLib.VT_linEstoque
                        .Salva(2)
                        If .Retorno > 2 Then
                            lErro = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                        ElseIf .Retorno = 0 Then
                            Call sMostraGrid()
                        End If
                    End With
                End If
                ' Clicking cancel after the edit returns the toolbar to its no-selection state,
                ' whether or not a save happened.
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
                MousePointer = VBRUN.MousePointerConstants.vbDefault
            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPriExcluir, 0) Then Exit Sub
                ' Toolbar buttons are set before the confirmation prompt and stay that way if the
                ' user declines.
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBFicha, crEnumTBBotaoStatus.crTBDesabilita)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBCancelar, crEnumTBBotaoStatus.crTBDesabilita)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBPrimeiroRegisto, crEnumTBBotaoStatus.crTBDesabilita)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBExcluir, crEnumTBBotaoStatus.crTBHabilita)
                ' Only a reply of 6 (Yes) proceeds with the delete.
                If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
                    MousePointer = VBRUN.MousePointerConstants.vbHourglass
                    grCot.Col = 0
                    ' The branch number is the only per-row key the delete needs; line and company
                    ' come from the shared state.
                    CRVTLib.VT_linNroFilial = CShort(grCot.Text)
                    With oEstVlTr
                        .CodLinha = CRVTLib.VT_linCodLinha
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .NroFilial = CRVTLib.VT_linNroFilial
                        .Exclui()
                        ' A failed delete leaves the grid unchanged and shows no message here.
                        If .Retorno = 0 Then
                            Call sMostraGrid()
                        End If
                    End With
                    MousePointer = VBRUN.MousePointerConstants.vbDefault
                End If

            Case "CANCELA"
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBFicha, crEnumTBBotaoStatus.crTBDesabilita)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBCancelar, crEnumTBBotaoStatus.crTBDesabilita)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBExcluir, crEnumTBBotaoStatus.crTBHabilita)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBPrimeiroRegisto, crEnumTBBotaoStatus.crTBDesabilita)

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPriImprimir, 0) Then Exit Sub
                MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' Opened modeless, so this form does not wait for printing to finish.
                f76VTEstoqueImprime.Show(VBRUN.FormShowConstants.vbModeless, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()
                MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Select

Click_End:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Click_Err:
        ' Any runtime error in the handler is shown and then resumes at Click_End, so the mouse
        ' pointer is always restored.
        lErro = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Click_End

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon
        ' These must be set before sMostraGrid runs at the end of Form_Load, since MontaSet uses
        ' them.
        oEstVlTr.BD = CR77LibLogin.HSIS.BDConexao
        oEstVlTr.TipoBanco = CR77LibLogin.HSIS.BDClasse
        lsUsrPrivInd = C_CES.C_Priv.VTLinhas
        CR77LibView.CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("1222201")

        grCot.Cols = 3
        ' Initial blank rows fill the visible height, e.g. a height of 2300 gives 10 rows;
        ' sMostraGrid later recomputes this with 235.
        grCot.Rows = grCot.Height / 230
        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.ColWidth(0) = 1250
        grCot.ColWidth(1) = 4625
        grCot.ColWidth(2) = 1625

        ' sMostraGrid reads the line code from Text1, not from CRVTLib, so this assignment sets
        ' which records are listed.
        Text1.Text = CRVTLib.VT_linCodLinha
        Text2.Text = CRVTLib.VT_linDenominacao

        grCot.Row = 0                                    'header
        grCot.Col = 0
        grCot.Text = "Nro. Filial"
        grCot.Col = 1
        grCot.Text = "Nome"
        grCot.Col = 2
        ' The same VT_linTpFacial test chooses the number format in sMostraGrid: 1 shows money
        ' with two decimals, anything else whole quantities.
        If CRVTLib.VT_linTpFacial = 1 Then
            grCot.Text = "Estoque (Valor)"
        Else
            grCot.Text = "Estoque (Qtde.)"
        End If

        Call sMostraGrid()

    End Sub

    ''' <summary>
    ''' Unload only toggles the pointer; it never sets Cancel, so closing is never blocked.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub


    ''' <summary>
    ''' A single click on a data row enables Ficha, Cancelar and PrimeiroRegisto and disables
    ''' Excluir; a blank row goes through the cancel button instead.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        If Trim(grCot.Text) = "" Then
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
            Exit Sub
        End If
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBFicha, crEnumTBBotaoStatus.crTBHabilita)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBExcluir, crEnumTBBotaoStatus.crTBDesabilita)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBCancelar, crEnumTBBotaoStatus.crTBHabilita)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBPrimeiroRegisto, crEnumTBBotaoStatus.crTBHabilita)
    End Sub

    ''' <summary>
    ''' Double-click follows the same edit path as the EDITA toolbar case.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick
        Dim lErro As Short

        grCot.Col = 0
        ' This jump happens before the error handler is armed, and it only resets the toolbar.
        If Trim(grCot.Text) = "" Then GoTo ClicGrid_Aguarda

        On Error GoTo TrataErro
        If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPriIncluir, 0) Then Exit Sub
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        CRVTLib.VT_linNroFilial = CShort(grCot.Text)
        grCot.Col = 1
        CRVTLib.VT_linNomeFilial = grCot.Text
        grCot.Col = 2
        CRVTLib.VT_linEstoque = CDbl(grCot.Text)
        CRVTLib.VT_ModoOperacao = 0
        f76VTEstoqueEdita.Show(VBRUN.FormShowConstants.vbModal, Nothing)

        VB6Methods.DoEvents6()
        Me.Refresh()

        If CRVTLib.VT_CodRetorno <> 0 Then
            With oEstVlTr
                .CodLinha = CRVTLib.VT_linCodLinha
                .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                .NroFilial = CRVTLib.VT_linNroFilial
                .Estoque = CRVTLib.VT_linEstoque
                .Salva(2)
                If .Retorno > 2 Then
                    lErro = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                ElseIf .Retorno = 0 Then
                    Call sMostraGrid()
                End If
            End With
        End If

ClicGrid_Aguarda:
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        ' A result of 5 resumes at the statement after the one that failed; any other result falls
        ' through, resets the pointer and leaves.
        lErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
        If lErro = 5 Then
            Resume Next
        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database, one row per record returned by MontaSet and LeProximo,
    ''' starting at row 1 below the header.
    ''' </summary>
    Private Sub sMostraGrid()
        Dim i As Short
        Dim lErro As Short
        On Error GoTo TrataErro
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With grCot
            ' Setting Rows to 1 discards the old data rows while keeping the header; the second
            ' line adds blank rows back to fill the visible height.
            .Rows = 1
            .Rows = .Height / 235
        End With
        With oEstVlTr
            .CodLinha = Text1.Text
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .TpAcesso = 0
            .MontaSet()
        End With
        ' A nonzero Retorno from MontaSet, for example when no records exist, leaves the grid
        ' blank below the header.
        If oEstVlTr.Retorno <> 0 Then
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If
        i = 1
        With oEstVlTr
            Do While .Retorno = 0
                grCot.Row = i
                grCot.Col = 0
                grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = .NroFilial

                grCot.Col = 1
                grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = CR77Lib.oModObj.CR_fGetNomeFilial(.NroFilial)

                grCot.Col = 2
                grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightBottom

                If CRVTLib.VT_linTpFacial = 1 Then
                    ' For example, 1234.5 displays as 1,234.50 here and 1234 as 1,234 in the
                    ' quantity format.
                    grCot.Text = VB6Methods.Format6(.Estoque, "#,##0.00", 0, 0)
                Else
                    grCot.Text = VB6Methods.Format6(.Estoque, "###,###,###,##0", 0, 0)
                End If

                i = i + 1

                ' The grid grows one row at a time, e.g. with 10 rows, filling row 9 makes i 10,
                ' which is above 9, so Rows becomes 11.
                If i > grCot.Rows - 1 Then
                    grCot.Rows = i + 1
                End If
                ' LeProximo moves to the next record; a nonzero Retorno ends the loop.
                .LeProximo()
            Loop
        End With
MostraGr_Aguarda:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        ' As in the double-click handler, a result of 5 resumes after the failing statement, so
        ' one bad record does not stop the listing.
        lErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If lErro = 5 Then
            Resume Next
        End If
    End Sub

End Class
