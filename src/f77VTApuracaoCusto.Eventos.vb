' Collects the parameters for a transport-voucher cost run: a lot code and name, a rubric, a
' calculation period, and a set of payroll sheets ticked in a grid. The picklist buttons open the
' shared PL1 selector. Its Change event writes the chosen code and name back into the form, using
' the index stored before opening to decide which field to fill. cmdConfParam_Click validates the
' inputs, copies each ticked grid row into the module-level vt arrays and sets ApropOK. Any later
' edit to the lot, rubric, dates or grid selection clears ApropOK again. fGrCompCed splits a fare
' into counts per facial value and saves them.
Imports ADODB
Partial Class f77VTApuracaoCusto
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Form_Load sets BD and TipoBanco on each of these business objects, so they must not be used
    ''' before the form has loaded.
    ''' </summary>
    Dim oVlTrIn As New oVTIndividual
    Dim oCpCedInd As New oCompCedIndiv
    Dim oEstVlTr As New oVTEstoque
    Dim oCmpCed As New oCompCed
    Dim sCodAgrupMatr As String = "" 'Para otimizar o uso da funçao sGetAgrupamento
    Dim sTipoPessoa As String = "" 'Para otimizar o uso da funçao sGetAgrupamento
    ''' <summary>
    ''' Holds the line code returned by the picklist, while txLinhaCompl shows only the line's
    ''' denomination.
    ''' </summary>
    Dim vrLinhaCompl As String = ""
    Dim iVetor(1, 31) As Short
    Dim oMovim As New oMovimento
    Dim oMovLot As New oMovimLote

    'Exigido pelo Windows Form Designer

    Private Sub cmdFolhas_Click() Handles cmdFolhas.Click
        sCarregaFolhas()
    End Sub

    ''' <summary>
    ''' Index is 0 for rubrics and 1 for transport lines. The same value is stored in PL1.Indice and
    ''' comes back in PL1_Change, so the right text box is filled.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)
        Dim sSQL As String = ""

        ' The hourglass is set back to default in PL1_Change or PL1_TrapError, whichever of the
        ' two handlers runs.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao
        PL1.Tipo = 0

        PL1.Indice = Index

        Select Case Index
            Case 0 'rubricas
                PL1.Titulo = "Rubricas"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubDenominacao"
                ' PL1.Sql takes a table name plus WHERE clause, not a full SELECT, and the ORDER
                ' BY is supplied separately through SqlOrdCod.
                sSQL = "RUBRICA"
                ' Apostrophes in the company code are doubled, so the value cannot end the SQL
                ' string literal early.
                sSQL = sSQL & " WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                ' Only rubrics whose rubHabilitada is 0 or NULL are offered.
                sSQL = sSQL & " AND (rubHabilitada=0 OR rubHabilitada IS NULL)"
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"

            Case 1
                PL1.Tipo = 0
                PL1.Titulo = "Linhas de Vale Transporte"
                PL1.Campo1 = "linCodLinha"
                PL1.Campo2 = "linDenominacao"
                PL1.Sql = "LINHA WHERE linTipoPassagem=3"
                PL1.SqlOrdCod = "ORDER BY linCodLinha ASC"
        End Select

        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Splits pVlrPassag greedily over every facial value whose indicator matches the current dset
    ''' row, in array order. Example: 7.50 with facial values 5.00 then 2.00 saves 1 of 5.00 and 1
    ''' of 2.00, then a remainder record for 0.50. Returns 0 on success and -1 when the error
    ''' handler gives up.
    ''' </summary>
    Private Function fGrCompCed(ByVal pVlrPassag As Double) As Short

        On Error GoTo vbErrHandler

        Dim intResp As Short
        Dim iRet, i, temp3 As Short
        Dim temp, temp2 As Double
        Dim temp4 As Short

        ' temp is the balance still to be split, reduced after each denomination that fits.
        temp = pVlrPassag 'Utilizado na saida dos laços abaixo

        For i = 1 To VBLibrary.VB6ArrayMethods.UBound6(vtCodIndicEconomico, 1)
            'Faz geração da cédula de todos os valores existentes na grade dos indices economicos
            If Trim(vtCodIndicEconomico(i)) = Trim(dset.Fields("linCodIndicEconomico").Value) Then
                ' A denomination larger than the remaining balance still gets a record, saved with
                ' a count of zero.
                If temp >= vtValorFacial(i) Then
                    'Quociente, pois somente valores inteiros (separados por virgula)
                    temp4 = Int(temp / vtValorFacial(i))
                    'Calcula resto (saldo) para geração da cédula parcial subsequente
                    temp = VBLibrary.VB6Methods.Format6(temp - temp4 * vtValorFacial(i), "#,##0.00")
                Else
                    temp4 = 0
                End If
                'Grava Cédula
                oCpCedInd.CodEmpresa = HSIS.CodEmpresa
                oCpCedInd.CodPessoa = CInt(dset.Fields("mteCodPessoa").Value)
                oCpCedInd.CodLinha = dset.Fields("linCodLinha").Value
                oCpCedInd.Cedula = vtValorFacial(i)
                oCpCedInd.NroCedulas = temp4
                oCpCedInd.Salva()
            End If
        Next i

        ' Any balance left after all denominations is saved with Cedula 0, and the leftover amount
        ' is stored in NroCedulas.
        If temp > 0 Then
            'Grava Cédula Parcial
            oCpCedInd.CodEmpresa = HSIS.CodEmpresa
            oCpCedInd.CodPessoa = CInt(dset.Fields("mteCodPessoa").Value)
            oCpCedInd.CodLinha = dset.Fields("linCodLinha").Value
            oCpCedInd.Cedula = 0
            oCpCedInd.NroCedulas = temp
            oCpCedInd.Salva()
        End If

        fGrCompCed = 0
vbErrExit:
        Exit Function

vbErrHandler:
        ' By VB error semantics, a return of 4 retries the failing line and 5 skips to the line
        ' after it. Any other value makes the function return -1.
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Geração Valor Facial (" & dset.Fields("linCodIndicEconomico").Value & ") - " & i)
        Select Case iRet
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        fGrCompCed = -1
        Resume vbErrExit
    End Function

    ''' <summary>
    ''' Validation order is lot code, lot name, rubric presence, then rubric range. The first
    ''' failure shows a message and moves focus to the offending field.
    ''' </summary>
    Private Sub cmdConfParam_Click() Handles cmdConfParam.Click
        Dim iRet As Short
        Dim i As Short
        Dim NReal As Short
        Dim j As Short
        Dim intResp As Short
        Dim nErros As Short
        Dim Tam As Short
        Dim k, iP, iR As Short
        Dim sCol As String
        Dim iTipoFolha As Short

        If Trim(txCodLote.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            txCodLote.SetFocus()
            Exit Sub
        End If

        If Trim(txDenomLote.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            txDenomLote.SetFocus()
            Exit Sub
        End If

        If Trim(txCodRub.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            txCodRub.SetFocus()
            Exit Sub
        End If

        ' Rejects rubric codes outside the Short range, because CShort is applied to txCodRub
        ' later in this method.
        If Not VBLibrary.VB6Methods.IsNumeric6(txCodRub.Text) OrElse Val(txCodRub.Text) > Short.MaxValue OrElse Val(txCodRub.Text) < Short.MinValue Then
            oErr.CR_Msg(47, 16, "Crítica")
            txCodRub.SetFocus()
            Exit Sub
        End If

        ' Row 0 is the fixed header, so data rows run from 1 to Rows - 1.
        NReal = grCot.Rows - 1

        ' The first pass only counts ticked rows (an X in column 2), so the arrays can be sized
        ' before they are filled.
        For i = 1 To NReal
            grCot.Row = i
            grCot.Col = 2
            If grCot.Text = "X" Then
                nErros = nErros + 1
            End If
        Next i

        If nErros = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If

        ' The arrays are sized to the ticked count and filled from index 1, leaving index 0
        ' unused.
        ReDim vtCodFolha(nErros)
        ReDim vtCompetFolha(nErros)
        ReDim vtDtInicVigencia(nErros)
        ReDim vtDtFimVigencia(nErros)
        ReDim vtTpFol(nErros)
        ReDim vtCaracFolha(nErros)
        ReDim vtFolhaAprop(nErros)
        ReDim vtTotQtde(nErros)
        ReDim vtTotVlr(nErros)
        ' iTotFolhas stays 0 if validation exits part-way through, and ApropOK is set True only
        ' when every ticked row has passed.
        iTotFolhas = 0

        nErros = 0

        For j = 1 To NReal
            'Loop para carregar vetores com cada folha 
            grCot.Row = j
            grCot.Col = 2
            If grCot.Text = "X" Then
                nErros = nErros + 1

                grCot.Col = 0
                i = InStr(grCot.Text, ".")
                ' The sheet code drops the dot: the text before the first dot is joined to the
                ' last two characters, so "123.01" becomes "12301".
                vtCodFolha(nErros) = Strings.Left(grCot.Text, i - 1) & Strings.Right(grCot.Text, 2)

                grCot.Col = 3
                vtDtInicVigencia(nErros) = grCot.Text

                grCot.Col = 4
                vtDtFimVigencia(nErros) = grCot.Text

                grCot.Col = 5
                iTipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vtCodFolha(nErros)))
                vtTpFol(nErros) = iTipoFolha
                vtCaracFolha(nErros) = C_fCaracFolhaNum(grCot.Text, iTipoFolha)

                grCot.Col = 6 'Compet Folha
                ' The first four and last two characters are joined and converted to an integer,
                ' so a yyyy/mm value becomes yyyymm.
                vtCompetFolha(nErros) = CInt(Strings.Left(grCot.Text, 4) & Strings.Right(grCot.Text, 2))

                grCot.Col = 7 'Codigo Folha de Apropriaçao
                i = InStr(grCot.Text, ".")
                vtFolhaAprop(nErros) = Strings.Left(grCot.Text, i - 1) & Strings.Right(grCot.Text, 2)
                ' When the default-sheet lookup for this rubric and sheet succeeds but returns an
                ' empty argument, the run is refused for that sheet.
                If oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), vtCodFolha(nErros), I_sArgRet) Then 'Folha padrao instalação
                    If I_sArgRet = "" Then
                        oErr.CR_Msg(173, 16, "Folha: " & vtCodFolha(nErros))
                        Exit Sub
                    End If
                End If

                'Período de apuração deve coincidir com a vigência da folha
                If VBLibrary.VB6Methods.Format6(txeDataInicio.Text, "yyyy/mm/dd") > VBLibrary.VB6Methods.Format6(vtDtFimVigencia(nErros), "yyyy/mm/dd") Or VBLibrary.VB6Methods.Format6(txeDataFinal.Text, "yyyy/mm/dd") < VBLibrary.VB6Methods.Format6(vtDtInicVigencia(nErros), "yyyy/mm/dd") Then
                    ' Both sides are formatted as yyyy/mm/dd strings, so string comparison follows
                    ' date order. The period is rejected only when it lies entirely before or
                    ' entirely after the sheet's validity range.
                    VBLibrary.VB6Methods.MsgBox6("O período de apuração difere das datas de vigência da folha!!", MsgBoxStyle.Information, "Crítica" & "  Folha: " & vtCodFolha(nErros))
                    Exit Sub
                End If
            End If
        Next j

        iTotFolhas = nErros

        ApropOK = True
        SSTab1.Tab = 0
    End Sub

    ''' <summary>
    ''' Only the SAI key does anything (it unloads the form). Every other key is accepted and
    ''' ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim intResp As Short

        On Error GoTo vbErrHandler

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "INCLUI"
            Case "EDITA"
            Case "EXCLUI"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"
            Case Else
        End Select

vbErrExit:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

vbErrHandler:
        ' Any error is shown, and then the exit path restores the default mouse pointer.
        intResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume vbErrExit
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Icon = CR77LibView.FMDI.Icon
        Left = 100
        Top = 100

        pnlAguarde.Location = New System.Drawing.Point(117, 211)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

        ' The toolbar state string is passed through to CRTBAR1 as given.
        CRTBAR1.CR_SetBarra("0000000")
        lblNomeRub.Caption = ""

        oVlTrIn.BD = HSIS.BDConexao
        oVlTrIn.TipoBanco = HSIS.BDClasse
        oCpCedInd.BD = HSIS.BDConexao
        oCpCedInd.TipoBanco = HSIS.BDClasse

        oEstVlTr.BD = HSIS.BDConexao
        oEstVlTr.TipoBanco = HSIS.BDClasse
        oCmpCed.BD = HSIS.BDConexao
        oCmpCed.TipoBanco = HSIS.BDClasse
        With oMovim
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        With oMovLot
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        ' Filial and person-type combos are filled through oModObj before the grids are laid out.
        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        oModObj.CR_sCarregaTpPess(cbTpPess, 2)

        ' Both grids get the same eight-column layout. Their row count is derived from grCot's
        ' height, so the rows fill the visible area.
        grCotF.Cols = 8
        grCotF.Rows = grCot.Height / 230
        grCotF.FixedAlignment(0) = 2
        grCotF.FixedAlignment(1) = 2
        grCotF.FixedAlignment(2) = 2
        grCotF.FixedAlignment(3) = 2
        grCotF.FixedAlignment(4) = 2
        grCotF.FixedAlignment(5) = 2
        grCotF.FixedAlignment(6) = 2
        grCotF.FixedAlignment(7) = 2
        grCotF.ColWidth(0) = 650 'tags
        grCotF.ColWidth(1) = 2900 'nomes
        grCotF.ColWidth(2) = 375
        grCotF.ColWidth(3) = 1120
        grCotF.ColWidth(4) = 1120
        grCotF.ColWidth(5) = 750
        grCotF.ColWidth(6) = 850
        grCotF.ColWidth(7) = 850
        sMontaCabecF()

        grCot.Cols = 8
        grCot.Rows = grCot.Height / 230
        grCot.FixedAlignment(0) = 2
        grCot.FixedAlignment(1) = 2
        grCot.FixedAlignment(2) = 2
        grCot.FixedAlignment(3) = 2
        grCot.FixedAlignment(4) = 2
        grCot.FixedAlignment(5) = 2
        grCot.FixedAlignment(6) = 2
        grCot.FixedAlignment(7) = 2
        grCot.ColWidth(0) = 650 'tags
        grCot.ColWidth(1) = 2900 'nomes
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 1120
        grCot.ColWidth(4) = 1120
        grCot.ColWidth(5) = 750
        grCot.ColWidth(6) = 850
        grCot.ColWidth(7) = 850
        sMontaCabec()

        SSTab1.TabEnabled(1) = False
        ApropOK = False
        ' The first voucher type is selected by default, which leaves the line picklist button
        ' disabled.
        opTpVale(0).Value = True

        ' This counter is incremented here and decremented in Form_Unload, so each loaded instance
        ' of the form counts exactly once.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored, so the remaining cleanup and the counter decrement still run if
        ' closing the recordset fails.
        On Error Resume Next

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        If Not dset Is Nothing Then 'Encerra ADODB
            dset.Close()
        End If
        dset = Nothing

        VBLibrary.VB6ArrayMethods.Erase6(vtCodIndicEconomico)
        VBLibrary.VB6ArrayMethods.Erase6(vtValorFacial)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
    End Sub

    ''' <summary>
    ''' A click toggles the X mark in column 2, but only on rows that have a value in column 0, so
    ''' header-like and empty rows cannot be ticked.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        Dim iLin, iCol As Short

        iLin = grCot.Row
        iCol = grCot.Col
        grCot.Col = 0
        If Trim(grCot.Text) <> "" Then
            grCot.Col = 2
            If Trim(grCot.Text) <> "" Then
                grCot.Text = ""
            Else
                grCot.CellFontBold = True
                grCot.CellForeColor = VBLibrary.VB6Support.FromOleColor6(QBColor(12))
                grCot.Text = "X"
            End If
            ' Changing the selection invalidates an earlier confirmation, so cmdConfParam_Click
            ' must run again.
            ApropOK = False
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as grCot_Click but does not reset ApropOK.
    ''' </summary>
    Private Sub grCotF_Click() Handles grCotF.Click
        Dim iLin, iCol As Short

        iLin = grCotF.Row
        iCol = grCotF.Col
        grCotF.Col = 0
        If Trim(grCotF.Text) <> "" Then
            grCotF.Col = 2
            If Trim(grCotF.Text) <> "" Then
                grCotF.Text = ""
            Else
                grCotF.CellFontBold = True
                grCotF.CellForeColor = VBLibrary.VB6Support.FromOleColor6(QBColor(12))
                grCotF.Text = "X"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index is the position in the control array built in InitializeComponents, where position 0
    ''' is opCrtApur_003 and position 3 is opCrtApur_002.
    ''' </summary>
    Private Sub opCrtApur_Click(ByRef Index As Short)
        Select Case Index
            Case 0
                txNroDias.Text = ""
                txNroDias.Enabled = False
                chkFerias.Visible = True
                chkFerias.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            Case Else
                txNroDias.Enabled = True
                chkFerias.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                chkFerias.Visible = False
        End Select

        ' Only option 3 loads and enables the sheet grid. Every other option clears grCotF and
        ' rebuilds its header.
        If Index = 3 Then
            sCarregaFolhas()
            cmdFolhas.Enabled = True
        Else
            grCotF.Clear()
            sMontaCabecF()
            cmdFolhas.Enabled = False
            frFolhaBenef.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The line picklist is available only for voucher type 1. Switching away clears the chosen
    ''' line text.
    ''' </summary>
    Private Sub opTpVale_Click(ByRef Index As Short)
        Select Case Index
            Case 1
                cmdPlst(1).Enabled = True
            Case Else
                cmdPlst(1).Enabled = False
                txLinhaCompl.Text = ""
        End Select
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim iRet, intResp As Short

        ' Status False means the selection was cancelled, so the field matching Indice is cleared.
        If Not Status Then
            Select Case Indice
                Case 0
                    lblNomeRub.Caption = ""
                    txCodRub.Text = ""
                Case 1
                    vrLinhaCompl = ""
                    txLinhaCompl.Text = ""
            End Select
        Else
            Select Case Indice
                Case 0
                    txCodRub.Text = PL1.Retorno1
                    lblNomeRub.Caption = PL1.Retorno2

                Case 1
                    vrLinhaCompl = PL1.Retorno1
                    txLinhaCompl.Text = PL1.Retorno2

            End Select
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Return
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim iRet As Short

        iRet = oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Return
    End Sub

    Private Sub txCodLote_Change() Handles txCodLote.Change
        ApropOK = False
    End Sub

    Private Sub txCodRub_Change() Handles txCodRub.Change
        ApropOK = False
    End Sub

    ''' <summary>
    ''' The rubric is checked only when Enter (code 13) is pressed on a non-empty box. Non-numeric
    ''' or zero input is rejected before the name lookup.
    ''' </summary>
    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
        Dim intResp As Short

        If KeyAscii = 13 And Trim(txCodRub.Text) <> "" Then
            If Not VBLibrary.VB6Methods.IsNumeric6(txCodRub.Text) Or Val(txCodRub.Text) = 0 Then
                oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                Exit Sub
            End If

            lblNomeRub.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))
            ' An empty name from the lookup means the rubric was not found, so the code is
            ' cleared.
            If lblNomeRub.Caption = "" Then
                oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.Text = ""
            End If
        End If
    End Sub

    Private Sub txeDataFinal_Change() Handles txeDataFinal.Change
        ' Changing either date disables tab 1 and clears ApropOK, forcing the parameters to be
        ' confirmed again.
        SSTab1.TabEnabled(1) = False
        ApropOK = False
    End Sub

    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' The mask is applied on focus, so the control can show an empty value until the user
        ' enters it.
        txeDataFinal.Mask = "##/##/####"
    End Sub

    Private Sub txeDataInicio_Change() Handles txeDataInicio.Change
        SSTab1.TabEnabled(1) = False
        ApropOK = False
    End Sub

    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' InitializeComponents builds the cmdPlst, opCrtApur, opTpVale and opOpcAtual control
        ' arrays, so their Index values follow the order listed there.
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_000, cmdPlst_001})
        opCrtApur = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCrtApur_003, opCrtApur_000, opCrtApur_001, opCrtApur_002})
        opTpVale = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpVale_000, opTpVale_001})
        opOpcAtual = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOpcAtual_000, opOpcAtual_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component list
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
