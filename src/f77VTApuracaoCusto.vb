' Lists the payroll sheets of one or two consecutive monthly competences in the grCotF grid, and
' sums a person's reference values for one rubric across a set of reference sheets. sCarregaFolhas
' validates the typed period and resets the grid through sMontaCabecF. It then walks the sheet
' records that oParamCalculo returns for each competence and writes one grid row per sheet of type
' 1. fGetVlrGfipFicha builds its SQL filter from the vtF parallel arrays, which must be filled
' beforehand. Both routines pass errors to CR77Lib.oErr, whose return code decides whether to
' retry, skip or abort.
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77VTApuracaoCusto
    Inherits VBLibrary.VB6Form

   'Sistema.:   C - Cliente Beneficios
   'Modulo..:   Calculo de Vale Transporte
   'Programa:   f77VTApuracaoCusto
   'Data....:   Agosto/2010

   ' Declara Variaveis Privadas
   Private dset As ADODB.Recordset
   Private vrDtPesq As Object
   Private dTrab As Short
   Private dFerias As Short
   Private dAfast As Short
   Private vlTranspHor As Single
   Private vtCodIndicEconomico() As String
   Private vtValorFacial() As Double
   Private ApropOK As Boolean
   Private vtCodFolha() As String
   Private vtCompetFolha() As Integer
   Private vtDtInicVigencia() As Object
   Private vtDtFimVigencia() As Object
   Private vtTpFol() As Short
   Private vtCaracFolha() As Short
   Private vtFolhaAprop() As String

   ' Variaveis do FOR TOT EMP
   Private vtTotQtde() As Integer
   Private vtTotVlr() As Double
   Private iTotFolhas As Short

   'Variaveis para carga de Folhas de referência
   Private vtFCodFolha() As String
   ''' <summary>
   ''' vtFCompetFolha, both validity-date arrays, vtFTpFol and vtFCaracFolha are parallel to
   ''' vtFCodFolha: fGetVlrGfipFicha reads element i of each for the same sheet, from index 1 up to
   ''' the upper bound of vtFCodFolha, so each must be at least that large.
   ''' </summary>
   Private vtFCompetFolha() As Integer
   Private vtFDtInicVigencia() As Object
   Private vtFDtFimVigencia() As Object
   Private vtFTpFol() As Short
   Private vtFCaracFolha() As Short
   Private vtFFolhaAprop() As String

    Private components As System.ComponentModel.IContainer

    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opCrtApur As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpVale As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOpcAtual As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opMgDest As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opNatDecl As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opSitDecl As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

   ''' <summary>
   ''' Sums finValorReferencia of FICHAFINANC_DETALHE for one person and rubric, limited to the
   ''' sheets in the vtF arrays, and returns True when the query ran; pValRetorno is written only
   ''' when a row comes back, so callers should initialise it.
   ''' </summary>
   Private Function fGetVlrGfipFicha(ByVal pCodPessoa As Integer, ByVal pRubVinc As Short, ByRef pValRetorno As Double) As Boolean
      Dim lsSQL As String = ""

      On Error GoTo CR_TrataErro

      Dim fErros As Short
      Dim tsAux As ADODB.Recordset
      Dim vlRubrica As Double = 0
      Dim iCont As Short

      lsSQL = "SELECT SUM(finValorReferencia) AS REF "
      lsSQL = lsSQL & " FROM FICHAFINANC_DETALHE"
      lsSQL = lsSQL & " WHERE finCodPessoa=" & CStr(pCodPessoa)
      ' Each sheet adds one parenthesised condition: the first joins with AND and opens an extra
      ' outer parenthesis, the rest join with OR, giving finCodPessoa=p AND ((sheet1) OR (sheet2))
      ' AND rubric; index 0 is never read.
      For iCont = 1 To VBLibrary.VB6ArrayMethods.UBound6(vtFCodFolha, 1)

         If iCont = 1 Then
            ' Sheets of type 2 are matched without their validity dates, while every other type
            ' must also match start and end of validity; single quotes in the sheet code are
            ' doubled so they stay inside the SQL literal.
            If vtFTpFol(iCont) <> 2 Then
               lsSQL = lsSQL & " AND ((finDataCompet=" & CStr(vtFCompetFolha(iCont)) & " AND finTipoFolhaSecund = '" & Replace(vtFCodFolha(iCont), "'", "''") & "' AND finDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(vtFDtInicVigencia(iCont)), CR77LibLogin.HSIS.BDClasse) & " AND finDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(vtFDtFimVigencia(iCont)), CR77LibLogin.HSIS.BDClasse) & " AND finCaracFolha = " & CStr(vtFCaracFolha(iCont)) & ")"
            Else
               lsSQL = lsSQL & " AND ((finDataCompet=" & CStr(vtFCompetFolha(iCont)) & " AND finTipoFolhaSecund = '" & Replace(vtFCodFolha(iCont), "'", "''") & "' AND finCaracFolha = " & CStr(vtFCaracFolha(iCont)) & ")"
            End If
         Else
            If vtFTpFol(iCont) <> 2 Then
               lsSQL = lsSQL & " OR (finDataCompet=" & CStr(vtFCompetFolha(iCont)) & " AND finTipoFolhaSecund = '" & Replace(vtFCodFolha(iCont), "'", "''") & "' AND finDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(vtFDtInicVigencia(iCont)), CR77LibLogin.HSIS.BDClasse) & " AND finDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(vtFDtFimVigencia(iCont)), CR77LibLogin.HSIS.BDClasse) & " AND finCaracFolha = " & CStr(vtFCaracFolha(iCont)) & ")"
            Else
               lsSQL = lsSQL & " OR (finDataCompet=" & CStr(vtFCompetFolha(iCont)) & " AND finTipoFolhaSecund = '" & Replace(vtFCodFolha(iCont), "'", "''") & "' AND finCaracFolha = " & CStr(vtFCaracFolha(iCont)) & ")"
            End If

         End If
      Next 'iCont

      ' Closes the outer parenthesis only when the loop opened it; with an upper bound of 0 there
      ' is no sheet filter and the sum covers every competence of the person for the rubric.
      If VBLibrary.VB6ArrayMethods.UBound6(vtFCodFolha, 1) > 0 Then lsSQL = lsSQL & ")"

      lsSQL = lsSQL & " AND finCodigoRubrica = " & CStr(pRubVinc)

      tsAux = CR77LibLogin.HSIS.BDConexao.Execute(lsSQL, , 0)
      If Not tsAux.EOF Then
         vlRubrica = CDbl(CR77Lib.oLib.CR_fFormataValor(tsAux.Fields("Ref").Value))
         ' A negative sum is reported as 0.
         If vlRubrica < 0 Then vlRubrica = 0
         pValRetorno = vlRubrica
      End If

      fGetVlrGfipFicha = True

TrataErroFn:
      ' Reached both after success and after an aborting error, so the recordset is closed on
      ' either path.
      If Not tsAux Is Nothing Then
         tsAux.Close()
      End If
      tsAux = Nothing

      Exit Function
CR_TrataErro:
      ' Code 4 retries the failing statement and 5 skips it and carries on; any other code makes
      ' the function return False after the cleanup at TrataErroFn.
      fErros = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Rubrica FichaFinanceira")
      Select Case fErros
         Case 4
            Resume
         Case 5
            Resume Next
      End Select

      fGetVlrGfipFicha = False
      Resume TrataErroFn
   End Function

   ''' <summary>
   ''' Validates the period in txeDataInicio and txeDataFinal, then fills grCotF with the sheets of
   ''' its first competence and, when the period reaches into the next month, of that month too.
   ''' Labels plus MiStack act as subroutine calls: each push records where to continue once the L12
   ''' loop pops it.
   ''' </summary>
   Private Sub sCarregaFolhas()
      Dim MiStack As New Stack(Of Integer)
      Dim fParamCalc As oParamCalculo
      Dim iTipoF As Short
      Dim iErro As Short
      Dim vrDtFinal As Object
      Dim TpFol As Short
      Dim lValComp As Integer
      Dim iLinC As Short
      Dim lComp, lAnoI, lMesI As Integer

      fParamCalc = New oParamCalculo

      On Error GoTo Tratar_Erro

      ' Valida Datas digitadas
      If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.Text) Then
         iErro = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
         txeDataInicio.SetFocus()
         Exit Sub
      End If
      If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.Text) Then
         iErro = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
         txeDataFinal.SetFocus()
         Exit Sub
      End If
      ' An end date before the start date is rejected with message 238.
      If VBLibrary.VB6VariantMethods.DateDiff6("d", txeDataInicio.Text, txeDataFinal.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
         iErro = CR77Lib.oErr.CR_Msg(238, 64, "Crítica")
         txeDataInicio.SetFocus()
         Exit Sub
      End If
      'Tratamento para período
      If Year(CType(txeDataFinal.Text, Date)) <> Year(CType(txeDataInicio.Text, Date)) Or Month(CType(txeDataFinal.Text, Date)) <> Month(CType(txeDataInicio.Text, Date)) Then
         vrDtFinal = VBLibrary.VB6VariantMethods.DateAdd6("m", 1, txeDataInicio.Text)
         If Year(CType(txeDataFinal.Text, Date)) <> Year(CType(vrDtFinal, Date)) Or Month(CType(txeDataFinal.Text, Date)) <> Month(CType(vrDtFinal, Date)) Then
            VBLibrary.VB6Methods.MsgBox6("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
         End If
      End If

      ' The competence is the year followed by the two-digit month, so month 3 of year Y becomes
      ' the integer Y*100+3.
      lComp = CInt(CStr(Year(CType(txeDataInicio.Text, Date))) & VBLibrary.VB6Methods.Format6(Month(CType(txeDataInicio.Text, Date)), "0#", 0, 0))

      grCotF.Clear()
      sMontaCabecF()

      ' MontaSet positions fParamCalc on the first sheet of the competence; L12 then reads it
      ' through Retorno and LeProximo.
      With fParamCalc
         .BD = CR77LibLogin.HSIS.BDConexao
         .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
         .DataCompetencia = lComp
         .ValidFolha = 0
         .MontaSet()
      End With

      ' iLinC is the next grid row to write, because row 0 holds the headers.
      iLinC = 1
      ' Return point 1: after the first competence is listed, continue at L11.
      MiStack.Push(1)
      GoTo L1

L11:
      ' Executa o For do trecho entre os GoSubs
      lValComp = CInt(CStr(Year(CType(txeDataFinal.Text, Date))) & VBLibrary.VB6Methods.Format6(Month(CType(txeDataFinal.Text, Date)), "0#", 0, 0))
      ' When start and end share a month there is only one competence to list.
      If lComp = lValComp Then
         GoTo LmonaCheck
      End If

      lAnoI = CInt(Year(CType(txeDataInicio.Text, Date)))
      lMesI = CInt(Month(CType(txeDataInicio.Text, Date)))
      ' The next month rolls over to month 1 of the following year after month 12; the period
      ' check guarantees this matches the end date's competence.
      lMesI = lMesI + 1
      If lMesI > 12 Then
         lMesI = 1
         lAnoI = lAnoI + 1
      End If

      lComp = CInt(CStr(lAnoI) & VBLibrary.VB6Methods.Format6(lMesI, "0#", 0, 0))

      ' Obtem Parametros Para cada Folha
      With fParamCalc
         .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
         .DataCompetencia = lComp
         .ValidFolha = 0
         .MontaSet()
      End With
      ' Return point 2: after the second competence is listed, finish at LmonaCheck.
      MiStack.Push(2)

L1:
      GoTo L12
LmonaCheck:
      ' iLinC still at 1 means no type-1 sheet was written for any competence.
      If iLinC = 1 Then
         grCotF.Row = 1
         grCotF.Col = 1
         grCotF.Text = "<tabela vazia>"
      End If
      frFolhaBenef.Enabled = True
L2:
      ' Common exit, also reached from the error handler, which resets the mouse pointer.
      fParamCalc = Nothing
      Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
      Exit Sub
Tratar_Erro:
      ' Code 5 resumes after the failing statement; any other code leaves through L2.
      iErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
      If iErro = 5 Then
         Resume Next
      End If
      Resume L2
L12:
      With fParamCalc
         ' Retorno stays 0 while a current sheet record exists; LeProximo advances it, so the loop
         ' ends when the set is exhausted.
         While .Retorno = 0

            ' Obtem o tipo de Folha
            iTipoF = CR77Lib.oModObj.CR_f77GetFolhaBeneficio(CR77Lib.P_EmpTpFolha, .CodFolha)

            ' Only sheets for which CR_f77GetFolhaBeneficio returns 1 are listed; others are
            ' skipped but still advance the cursor.
            If iTipoF = 1 Then
               grCotF.Row = iLinC
               grCotF.Col = 0
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               grCotF.Text = VBLibrary.VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)

               grCotF.Col = 1
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
               grCotF.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, .CodFolha)

               TpFol = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
               grCotF.Col = 2
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               grCotF.Text = ""

               grCotF.Col = 3
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               grCotF.Text = VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)

               grCotF.Col = 4
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               grCotF.Text = VBLibrary.VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)

               grCotF.Col = 5
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               grCotF.Text = C_CES.C_fCaracFolhaLit(VBLibrary.VB6SpecialMethods.ByVal6(.CaracFolha), TpFol)

               grCotF.Col = 6
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               ' The YYYYMM competence is shown with a slash before the month.
               grCotF.Text = VBLibrary.VB6Methods.Format6(.DataCompetencia, "000#\/0#", 0, 0)

               grCotF.Col = 7
               grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
               ' Characters 2 to 5 of Reserva fill the column headed Folha Apr.
               grCotF.Text = VBLibrary.VB6Methods.Format6(Mid(.Reserva, 2, 4), "0#\.0#", 0, 0)
               iLinC = iLinC + 1
               ' Grows the grid so one empty row always exists beyond the last one written.
               If iLinC > grCotF.Rows - 1 Then
                  grCotF.Rows = iLinC + 1
               End If

            End If
            .LeProximo()
         End While
      End With

      ' An empty stack would mean L12 was reached without a return point; raising error 3 sends
      ' control to Tratar_Erro.
      If MiStack.Count = 0 Then
         Err.Raise(3)
      End If

      Select Case MiStack.Pop()
         Case 1
            GoTo L11
         Case 2
            GoTo LmonaCheck
      End Select
   End Sub

   ''' <summary>
   ''' Writes header row 0; its eight column titles must stay in step with the columns that L12
   ''' fills.
   ''' </summary>
   Private Sub sMontaCabecF()
      grCotF.Row = 0
      grCotF.Col = 0
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Folha"

      grCotF.Col = 1
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Denominação"

      grCotF.Col = 2
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "?"

      grCotF.Col = 3
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Inic. Vig."

      grCotF.Col = 4
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Fim Vig."

      grCotF.Col = 5
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Carac."

      grCotF.Col = 6
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Compet."

      grCotF.Col = 7
      grCotF.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
      grCotF.Text = "Folha Apr."

   End Sub
End Class
