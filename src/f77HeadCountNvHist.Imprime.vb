Partial Class f77HeadCountNvHist

  ''' <summary>
  ''' Prints the chart (opTpRel(0)) or the history summary (opTpRel(1)) of the HeadCount x
  ''' TurnOver generations stored in HEADCOUNTCOMP for the competence range, limited to the
  ''' ticked branches, lotações, cargos, person types and teams.
  ''' </summary>
  Private Sub sImprime()
    On Error GoTo TrataErro
    Dim lErro As Short
    Dim lCompetIni, lCompetFim As Integer
    Dim sFiltro As String

    ' Each end of the range is checked on its own, and focus goes to the one that failed.
    If oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOk Then
      lErro = oErr.CR_Msg(535, 16, "Crítica")
      txeCompet(0).SetFocus()
      Exit Sub
    End If
    If oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOk Then
      lErro = oErr.CR_Msg(535, 16, "Crítica")
      txeCompet(1).SetFocus()
      Exit Sub
    End If
    ' Characters 1 to 4 and 6 to 7 are joined, skipping the separator at position 5, to give a
    ' YYYYMM integer. Because this keeps calendar order, the two ends compare as plain numbers.
    lCompetIni = Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
    lCompetFim = Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))
    If lCompetIni > lCompetFim Then
      lErro = oErr.CR_Msg(283, 16, "Crítica")
      txeCompet(1).SetFocus()
      Exit Sub
    End If

    ' The stored generations of the range must share one break, which the report is told.
    With o77HeadCount
      .CodEmpresa = HSIS.CodEmpresa
      ' Ticking the general option sets EmissaoGeral to 1, and leaving it unticked sets 0.
      .EmissaoGeral = IIf(chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
      .PerInicial = lCompetIni
      .PerFinal = lCompetFim
      ' This returns before the hourglass is set, so there is no pointer to restore.
      If Not .CritGeracao() Then
        VBLibrary.VB6Methods.MsgBox6("As gerações do período não existem ou foram feitas com quebras diferentes!", MsgBoxStyle.Critical, "Crítica")
        Exit Sub
      End If
    End With

    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

    ' Both ends of the competence range are inclusive.
    sFiltro = "{HEADCOUNTCOMP.Competencia} >= " & lCompetIni & " AND {HEADCOUNTCOMP.Competencia} <= " & lCompetFim
    ' The company limit applies only when the general option is unticked.
    If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
      sFiltro = sFiltro & " AND {HEADCOUNTCOMP.CodEmpresa} = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
    End If
    ' Branch codes are passed with pTexto False, so they stay unquoted. The other lists are quoted
    ' as text.
    sFiltro = sFiltro & fFiltroLista(LstFilial, "-", "{HEADCOUNTCOMP.NroFilial}", False)
    sFiltro = sFiltro & fFiltroLista(LstLotacao, "-", "{HEADCOUNTCOMP.CodLotacao}", True)
    sFiltro = sFiltro & fFiltroLista(LstCargo, " - ", "{PESSOA_FIS_FUNC.pffCodCargo}", True)
    sFiltro = sFiltro & fFiltroLista(LstTpPes, "-", "{PESSOA_PESS.pesTipoPessoa}", True)
    ' The team filter applies only while the team frame is visible.
    If frQbrLT.Visible Then
      sFiltro = sFiltro & fFiltroLista(lstTime, " - ", "{PESSOA_FUNC.pfuCodTime}", True)
    End If

    CR_s77SetRPreviewDim(Report1, Me.Caption)
    Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
    Report1.SelectionFormula = sFiltro
    ' The formula slots run from 0 to 6 in the order written here.
    Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
    Report1.SetFormula("Competencia='" & txeCompet(0).Text & " a " & txeCompet(1).Text & "'", 1)
    Report1.SetFormula("Quebra = " & o77HeadCount.Quebra, 2)
    Report1.SetFormula("AgrupLotac = " & o77HeadCount.AgrupLotac, 3)
    Report1.SetFormula("SubTitulo='" & Replace(txSubTitulo.Text, "'", "''") & "'", 4)
    ' This is 1 only when the team frame is visible and its second option is chosen.
    Report1.SetFormula("I_PacRelTime= " & IIf(frQbrLT.Visible And opQbrLT(1).Value, 1, 0), 5)
    Report1.SetFormula("Ativos = " & IIf(chkAtivos.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0), 6)

    ' The first option prints the chart report, and the other option prints the history report.
    If opTpRel(0).Value Then
      Report1.ReportFileName = CR_f76MontaNomeExterno("rchdcg", False, 0)
    Else
      Report1.ReportFileName = CR_f76MontaNomeExterno("rchdch", False, 0)
    End If
    If Not Report1.Action(1) Then
      lErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
    End If

' Both the normal path and Resume from TrataErro reach this point, so the pointer is always reset.
Fim:
    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    Exit Sub

TrataErro:
    lErro = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
    Resume Fim
  End Sub

  ''' <summary>
  ''' " AND field in [...]" of the codes (text before pSep) of the ticked items; "" when none is
  ''' ticked, so an untouched list does not limit the report.
  ''' </summary>
  Private Function fFiltroLista(ByVal pLista As VBLibrary.VB6CheckedListBox, ByVal pSep As String, ByVal pCampo As String, ByVal pTexto As Boolean) As String
    Dim i As Short
    Dim sCod As String
    Dim sLista As String = ""

    ' Only ticked items contribute to the list.
    For i = 0 To pLista.ListCount - 1
      If pLista.Selected(i) Then
        ' The code is the trimmed text before the first pSep. For example, "12 - Analista" with "
        ' - " gives 12. An item without pSep makes InStr return 0 and the length -1, which raises
        ' an error that is handled by sImprime's TrataErro.
        sCod = Trim(Strings.Left(pLista.List(i), InStr(pLista.List(i), pSep) - 1))
        If pTexto Then sCod = "'" & Replace(sCod, "'", "''") & "'"
        ' Codes are joined with commas. For example, ticked codes 3 and 7 with pTexto True give
        ' '3','7'.
        sLista = sLista & IIf(sLista = "", "", ",") & sCod
      End If
    Next i
    If sLista = "" Then Return ""
    ' With the codes above this returns " AND {field} in ['3','7']", which is appended to the
    ' selection formula.
    Return " AND " & pCampo & " in [" & sLista & "]"
  End Function

End Class
