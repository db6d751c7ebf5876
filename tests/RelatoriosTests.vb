' Relatórios jobs (J34-J41): each screen opened from the main window's Relatórios menu.
Public Class RelatoriosTests

    ' Person types E1/E2 (group AE), positions EC1/EC2 and branch 1 of company E01.
    Private Shared Sub Cadastros()
        ' Each insert follows a delete of the same keys, so the test can run again on a database
        ' that already holds these rows without a duplicate-key failure.
        Executa("DELETE FROM TIPO_PESSOA WHERE tppCodTipoPessoa IN ('E1', 'E2')")
        ' Both person types share group AE, which J39 expects as the group filter when only E1 is
        ' chosen.
        Executa("INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr, tppTipoFisJur, tppPesFisCadastro) VALUES ('E1', 'Efetivo E', 'AE', 1, '1'), ('E2', 'Estagiario E', 'AE', 1, '1')")
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = 'E01'")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('E01', 'EC1', 'Analista', 0), ('E01', 'EC2', 'Gerente', 0)")
        Executa("DELETE FROM FILIAL WHERE filCodEmpresa = 'E01'")
        ' Branch 1, named Matriz, is the item that J34 and J36 pick by the text '0001 - Matriz'.
        Executa("INSERT INTO FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) VALUES ('E01', 1, 'Matriz', 0)")
    End Sub

    ' Ticks the list items whose text starts with one of the codes.
    Private Shared Sub Marca(ByVal l As Object, ByVal ParamArray sCodigos() As String)
        ' The list is late bound (Object), so ListCount, List and Selected are resolved at run
        ' time. Every item is compared with every code, and an item that matches several codes is
        ' just selected again.
        For i As Integer = 0 To l.ListCount - 1
            For Each c As String In sCodigos
                ' Selection is only ever set, never cleared, and a code with no matching item
                ' selects nothing without error. Codes carry their separator ('E1-', 'E1 ') so
                ' that 'E1' does not also take items such as 'E10'; the bare 'E1' used for
                ' headcount takes any item starting with it.
                If CStr(l.List(i)).StartsWith(c) Then l.Selected(i) = True
            Next
        Next
    End Sub

    ' Picks the combo item with that text, as a click does.
    Private Shared Sub Escolhe(ByVal c As Object, ByVal sTexto As String)
        ' The text must match exactly, and the loop goes on after a match, so with duplicate texts
        ' the last one wins. With no match, ListIndex keeps its earlier value.
        For i As Integer = 0 To c.ListCount - 1
            If CStr(c.List(i)) = sTexto Then c.ListIndex = i
        Next
    End Sub

    Private Shared Sub Competencia(ByVal t As Object, ByVal sValor As String)
        ' The mask is set before the text, so a six-digit value such as '202603' fills the four
        ' year positions and the two month positions around the literal slash. An empty value, as
        ' in Criticas, leaves the field blank.
        t.Mask = "####\/##"
        t.Text = sValor
    End Sub

    ' J34: the chosen person type and position become the report's selection.
    <Fact>
    Public Sub J34_RelacaoCargosSalarios_Imprime()
        ' Every test opens with the same Inicia call and ends with Fecha in Finally, which runs
        ' even when an assertion throws, so a failing test does not leave its screens open for the
        ' next one.
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Cadastros()
            ' Each menu position opens its own screen type: 0 here, and 1 to 6 and 8 in the other
            ' tests.
            Dim f As PelmeRa.f76RelCargoSalarios = Menu(Of PelmeRa.f76RelCargoSalarios)(mdi.mnuRelOpc(0))
            Marca(f.lstTpPes, "E1-")
            ' The item text puts the company in parentheses and a space after the code, so EC2 is
            ' picked and EC1 is not.
            Marca(f.LstCargo, "(E01)  EC2 ")
            Escolhe(f.cbFilial, "0001 - Matriz")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcrsal", s)
            ' Only E1 and position EC2 were ticked, and the branch item '0001 - Matriz' becomes
            ' the number 1 in the filial condition. The company, situation and candidate
            ' conditions appear without any input on the screen.
            Assert.Contains("{MATRICULA_EXTERNA.mteCodEmpresa} = 'E01' AND {MATRICULA_EXTERNA.mteUltSituacao} <> '3' AND {MATRICULA_EXTERNA.mteCandidato} = 0 AND {PESSOA_PESS.pesTipoPessoa} in ['E1'] and {MATRICULA_EXTERNA.mteNroFilial} = 1 AND (({PESSOA_FIS_FUNC.pffCodCargo} ='EC2' AND {CES_CARGO.CodEmpresa} = 'E01'))", s)
            Assert.Contains("QbrLot= 1", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J36: twelve months back from the competence.
    <Fact>
    Public Sub J36_EvolucaoSalarial_Imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Cadastros()
            Dim f As PelmeRa.f76EvolucaoSalarial = Menu(Of PelmeRa.f76EvolucaoSalarial)(mdi.mnuRelOpc(2))
            ' With competence 202603 the window starts eleven months earlier. March 2026 minus 11
            ' months is April 2025, so both the selection bound and DtAntes11 must read 202504,
            ' which gives twelve competences in all.
            Competencia(f.txeCompet, "202603")
            ' Both types are ticked, and the expected selection lists them in list order as ['E1',
            ' 'E2'].
            Marca(f.lstTpPes, "E1-", "E2-")
            Escolhe(f.cbFilial, "0001 - Matriz")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcevsl", s)
            Assert.Contains("{MATRICULA_EXTERNA.mteNroFilial} = 1 AND {PESSOA_PESS.pesTipoPessoa} in ['E1', 'E2']", s)
            Assert.Contains("{FICHAFINANC_HEADER.fihDataCompet}>= 202504", s)
            Assert.Contains("DtAntes11= 202504", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J39: the competence and the month before it; one person type limits to its group.
    <Fact>
    Public Sub J39_ControleAumentoSalarial_Imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Cadastros()
            Dim f As PelmeRa.f76CtrlSalarial = Menu(Of PelmeRa.f76CtrlSalarial)(mdi.mnuRelOpc(5))
            ' January 2026 crosses the year boundary: its previous month is 202512, not 202600,
            ' and both CompetAnt and the OR condition must show that.
            Competencia(f.mskCompet, "202601")
            ' On this screen a single person type is chosen in a combo. The expected selection
            ' filters by the type's group, AE, not by the type itself.
            Escolhe(f.cbTpPess, "E1-Efetivo E")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcctas", s)
            Assert.Contains("{FICHAFINANC_HEADER.fihCodEmpresa} = 'E01' AND ({FICHAFINANC_HEADER.fihDataCompet} = 202601 OR {FICHAFINANC_HEADER.fihDataCompet} = 202512) AND {MATRICULA_EXTERNA.mteCodAgrupMatr} = 'AE'", s)
            Assert.Contains("CompetAnt=202512", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J40: each group's person types and encargos go into the report's formulas.
    <Fact>
    Public Sub J40_ResumoCargosSalarios_Imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Cadastros()
            Dim f As PelmeRa.f76ResumoCargoSalario = Menu(Of PelmeRa.f76ResumoCargoSalario)(mdi.mnuRelOpc(6))
            ' E1 is ticked in both the Efetivo and the Temp lists and E2 in Estag. The expected
            ' selection keeps E1 twice, in the order of the three lists.
            Marca(f.LstTpPessEfet, "E1 ")
            Marca(f.LstTpPessTemp, "E1 ")
            Marca(f.LstTpPessEstag, "E2 ")
            ' The percentage is typed with a decimal comma, and '80,5' must come out as '80.5/100'
            ' in the formula.
            f.txPercEfetivos.Text = "80,5"
            f.txPercTemp.Text = "10"
            f.txPercEstag.Text = "0"
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcrcs", s)
            Assert.Contains("{MATRICULA_EXTERNA.mteCodEmpresa} = 'E01' AND  {PESSOA_PESS.pesTipoPessoa} in ['E1','E2','E1']", s)
            Assert.Contains("PercEfetivos= 80.5/100", s)
            ' A person counts as 1 in QtdEstagiarios only when the type is one ticked in the Estag
            ' list, here just E2.
            Assert.Contains("QtdEstagiarios= IF {PESSOA_PESS.pesTipoPessoa} in ['E2'] then 1 else 0;", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J37: person 990371 was paid in November and promoted in December; 990372 was admitted in December
    ' (payroll 0101).
    <Fact>
    Public Sub J37_ResumoSalarial_CalculaEImprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            ' The company's payroll types are reset to the single code 0101, which the screen must
            ' list under the '01-01 ' prefix marked below.
            Executa("DELETE FROM TIPO_FOLHA WHERE tpfCodEmpresa = 'E01'")
            Executa("INSERT INTO TIPO_FOLHA (tpfCodEmpresa, tpfCodFolha, tpfDenominacao) VALUES ('E01', '0101', 'Mensal')")
            ' REPLACE INTO inserts the row or overwrites the one with the same key, so motive 02
            ' exists with this description whatever an earlier run left.
            Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
            ' All pay headers of E01 are cleared first, so the summary is computed only from the
            ' rows inserted here.
            Executa("DELETE FROM FICHAFINANC_HEADER WHERE fihCodEmpresa = 'E01'")
            ' Each array is person, contract start, competence and salary. 990371 started in 2020
            ' and is paid in November; 990372 starts on 2026-12-10 and is first paid in December.
            For Each p As Object() In {New Object() {990371, "2020-01-01", 202611, 3000.0}, New Object() {990372, "2026-12-10", 202612, 1800.0}}
                Executa("DELETE FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", p(0))
                Executa("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", p(0))
                Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato) VALUES (?, ?)", p(0), p(1))
                Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa) VALUES (?)", p(0))
                ' Branch, lotação, payment date, hours and the last three values are fixed for
                ' every row; only person, competence and salary vary.
                Executa("INSERT INTO FICHAFINANC_HEADER (fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodPessoa, fihDataCompet, fihDataPagto, fihSalario, fihHorasFisicas, fihTipoSalario, fihTipoFolhaSecund) VALUES ('E01', 1, 'L1', ?, ?, '2026-12-05', ?, 220, 2, 101)", p(0), p(2), p(3))
            Next
            ' 990371 was promoted in December: 3000 -> 3300
            Executa("INSERT INTO FICHAFINANC_HEADER (fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodPessoa, fihDataCompet, fihDataPagto, fihSalario, fihHorasFisicas, fihTipoSalario, fihTipoFolhaSecund) VALUES ('E01', 1, 'L1', 990371, 202612, '2026-12-05', 3300, 220, 2, 101)")
            Executa("DELETE FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990371")
            ' This December history row with motive 02 ties 990371's raise to the promotion motive
            ' ticked below.
            Executa("INSERT INTO RGL_HISTORICO_SALARIAL (CodPessoa, DataAlteracao, CodMotivo) VALUES (990371, '2026-12-01', '02')")
            Dim f As PelmeRa.f76ResumoSalarial = Menu(Of PelmeRa.f76ResumoSalarial)(mdi.mnuRelOpc(3))
            Competencia(f.mskCompet, "202612")
            Marca(f.LstFolhas, "01-01 ")
            Marca(f.lstPromocoes, "02 ")
            Marca(f.lstAltSalarial, "02 ")
            f.opEstrLot(1).Value = True
            f.opTpRel(0).Value = True
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcrssa", s)
            Assert.Contains("{RESUMO_SALARIAL.crsCodEmpresa} = 'E01'", s)
            Assert.Contains("Quebra = 1", s)
            ' The stored summary is read back, ordered by person, so the computed counts and
            ' values are checked and not only the printed selection.
            Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT crsCodPessoa, crsNroFilial, crsQtdMesAnt, crsVlrMesAnt, crsQtdAdmissao, crsVlrAdmissao, crsQtdPromocao, crsVlrPromocao FROM RESUMO_SALARIAL WHERE crsCodEmpresa = 'E01' ORDER BY crsCodPessoa")
            Dim l As New List(Of String)
            Do While Not rs.EOF
                ' CDbl turns the stored amounts into plain numbers, so an amount of 3000 joins the
                ' text as '3000'.
                l.Add(rs(0).Value & " " & rs(1).Value & " " & rs(2).Value & " " & CDbl(rs(3).Value) & " " & rs(4).Value & " " & CDbl(rs(5).Value) & " " & rs(6).Value & " " & CDbl(rs(7).Value))
                rs.MoveNext()
            Loop
            ' 990371 has one person worth 3000 in the previous month, no admission, and one
            ' promotion worth 3300 - 3000 = 300. 990372 has nothing in November and one admission
            ' worth 1800.
            Assert.Equal({"990371 1 1 3000 0 0 1 300", "990372 1 0 0 1 1800 0 0"}, l.ToArray())
        Finally
            Fecha()
        End Try
    End Sub

    ' J37: 990371 was paid twice in November (2800, then 3000 on the 30th) and promoted to 3300 in
    ' December: the promotion counts from the last November payment.
    <Fact>
    Public Sub J37_ResumoSalarial_PromocaoContaDoUltimoPagamentoDoMesAnterior()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Executa("DELETE FROM TIPO_FOLHA WHERE tpfCodEmpresa = 'E01'")
            Executa("INSERT INTO TIPO_FOLHA (tpfCodEmpresa, tpfCodFolha, tpfDenominacao) VALUES ('E01', '0101', 'Mensal')")
            Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
            Executa("DELETE FROM FICHAFINANC_HEADER WHERE fihCodEmpresa = 'E01'")
            ' 990371 is paid three times: 2800 on 2026-11-05 and 3000 on 2026-11-30, both in
            ' competence 202611, then 3300 in 202612.
            For Each p As Object() In {New Object() {202611, "2026-11-05", 2800.0}, New Object() {202611, "2026-11-30", 3000.0}, New Object() {202612, "2026-12-30", 3300.0}}
                Executa("INSERT INTO FICHAFINANC_HEADER (fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodPessoa, fihDataCompet, fihDataPagto, fihSalario, fihHorasFisicas, fihTipoSalario, fihTipoFolhaSecund) VALUES ('E01', 1, 'L1', 990371, ?, ?, ?, 220, 2, 101)", p(0), p(1), p(2))
            Next
            Executa("DELETE FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990371")
            Executa("INSERT INTO RGL_HISTORICO_SALARIAL (CodPessoa, DataAlteracao, CodMotivo) VALUES (990371, '2026-12-01', '02')")
            Dim f As PelmeRa.f76ResumoSalarial = Menu(Of PelmeRa.f76ResumoSalarial)(mdi.mnuRelOpc(3))
            Competencia(f.mskCompet, "202612")
            Marca(f.LstFolhas, "01-01 ")
            Marca(f.lstPromocoes, "02 ")
            Marca(f.lstAltSalarial, "02 ")
            f.opEstrLot(1).Value = True
            Botao(f.CRTBAR1, "IMPRIME")
            Pagina()
            ' The later November payment is the base: 3300 - 3000 = 300, whereas taking the first
            ' one would give 3300 - 2800 = 500.
            Assert.Equal(300.0, CDbl(Valor("SELECT crsVlrPromocao FROM RESUMO_SALARIAL WHERE crsCodEmpresa = 'E01' AND crsCodPessoa = 990371")))
        Finally
            Fecha()
        End Try
    End Sub

    ' 990381 works since 2020, 990382 was admitted in December 2026, 990383 left in November.
    Private Shared Sub Pessoas()
        ' Person types, positions and the branch come first, because the people below use type E1
        ' and branch 1.
        Cadastros()
        ' Every registration of E01 is removed, so the headcount sees only these three people.
        Executa("DELETE FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = 'E01'")
        ' Each array is person, contract start and termination date, with Nothing for people still
        ' employed.
        For Each p As Object() In {New Object() {990381, "2020-01-01", Nothing}, New Object() {990382, "2026-12-10", Nothing}, New Object() {990383, "2019-01-01", "2026-11-20"}}
            Executa("DELETE FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", p(0))
            Executa("DELETE FROM PESSOA_PESS WHERE pesCodPessoa = ?", p(0))
            Executa("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", p(0))
            Executa("INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroFilial, mteCandidato, mteUltSituacao) VALUES ('E01', ?, 1, 0, '1')", p(0))
            Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuCodLotacao) VALUES (?, ?, 'L1')", p(0), p(1))
            Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesTipoPessoa) VALUES (?, 'E1')", p(0))
            ' If gives DBNull.Value when p(2) is Nothing, so the two people with no termination
            ' get a NULL date.
            Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffDtRescisao) VALUES (?, ?)", p(0), If(p(2), DBNull.Value))
        Next
    End Sub

    ' J38: 990381 works since 2020, 990382 was admitted in December 2026, 990383 left in November.
    <Fact>
    Public Sub J38_HeadCount_CalculaEImprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Pessoas()
            Dim f As PelmeRa.f77HeadcountNv = Menu(Of PelmeRa.f77HeadcountNv)(mdi.mnuRelOpc(4))
            ' Option 0 is the per-competence mode read from mskCompet. The accumulated tests use
            ' option 1 with the txeCompet pair instead.
            f.opSelPeriodo(0).Value = True
            Competencia(f.mskCompet, "202612")
            Marca(f.LstTpPess, "E1")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rchdct", s)
            Assert.Contains("NomEmpr= 'Empresa Rel'", s)
            Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT cghCodPessoa, cghQtdAtivos, cghQtdAdmitidos, cghQtdDemitidos FROM HEADCOUNT WHERE cghCodEmpresa = 'E01' ORDER BY cghCodPessoa")
            Dim l As New List(Of String)
            Do While Not rs.EOF
                l.Add(rs(0).Value & " " & rs(1).Value & " " & rs(2).Value & " " & rs(3).Value)
                rs.MoveNext()
            Loop
            ' For 202612, 990381 counts as active and 990382 as active and admitted. 990383,
            ' terminated in November, has no row at all.
            Assert.Equal({"990381 1 0 0", "990382 1 1 0"}, l.ToArray())
        Finally
            Fecha()
        End Try
    End Sub

    ' J38: a monthly range stores each competence in HEADCOUNTCOMP; "Gráficos e Históricos" prints them.
    <Fact>
    Public Sub J38_HeadCountPeriodo_GraficoDoHistorico()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Pessoas()
            Dim f As PelmeRa.f77HeadcountNv = Menu(Of PelmeRa.f77HeadcountNv)(mdi.mnuRelOpc(4))
            f.opSelPeriodo(0).Value = True
            ' Filling mskCompetFinal turns the single competence into a range, and the expected
            ' report changes from rchdct to rchdcy.
            Competencia(f.mskCompet, "202611")
            Competencia(f.mskCompetFinal, "202612")
            Marca(f.LstTpPess, "E1")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rchdcy", s)
            Assert.Contains("{HEADCOUNTCOMP.Competencia} >= 202611 AND {HEADCOUNTCOMP.Competencia} <= 202612", s)
            ' December has two active people, as in the single-month test, so November adds one:
            ' only one of 990381 and 990383 counts in the month 990383 left.
            Assert.Equal(3, CInt(Valor("SELECT SUM(QtdAtivos) FROM HEADCOUNTCOMP WHERE CodEmpresa = 'E01'")))

            Clica(f.cmdGrafico)
            ' The history screen is found among the open forms, and Last takes the most recent one
            ' if several are open.
            Dim h As PelmeRa.f77HeadCountNvHist = Application.OpenForms.OfType(Of PelmeRa.f77HeadCountNvHist)().Last()
            Competencia(h.txeCompet(0), "202611")
            Competencia(h.txeCompet(1), "202612")
            Botao(h.CRTBAR1, "IMPRIME")
            s = Pagina()
            Assert.Contains("rchdc", s)
            ' The history report adds the company condition after the same range the first report
            ' used.
            Assert.Contains("{HEADCOUNTCOMP.Competencia} >= 202611 AND {HEADCOUNTCOMP.Competencia} <= 202612 AND {HEADCOUNTCOMP.CodEmpresa} = 'E01'", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J41: the special report picked in the list is printed with the company's name.
    <Fact>
    Public Sub J41_RelatoriosEspeciais_Imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            ' REPLACE INTO ensures the module 3 special report exists with this title and file,
            ' whatever an earlier run left.
            Executa("REPLACE INTO RELATORIO_ESPECIAL (rlsNroModulo, rlsCodRelatorio, rlsTitulo, rlsArquivo) VALUES (3, 'E01', 'Especial E01', 'rcesp1')")
            Dim f As PelmeRa.f77DlgRelatEspecial = Menu(Of PelmeRa.f77DlgRelatEspecial)(mdi.mnuRelOpc(8))
            ' Selecting by exact title does not depend on the item's position; with duplicate
            ' titles the last one is selected.
            For i As Integer = 0 To f.lstRelat.ListCount - 1
                If f.lstRelat.List(i) = "Especial E01" Then f.lstRelat.ListIndex = i
            Next
            Clica(f.cmdImprime)
            Dim s As String = Pagina()
            ' The output must begin with the chosen title and name the file rcesp1 with the .rpt
            ' extension.
            Assert.StartsWith("Especial E01", s)
            Assert.Contains("rcesp1.rpt", s)
            Assert.Contains("Fonte de dados: pelmera", s)
            Assert.Contains("NomEmpr= 'Empresa Rel'", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J35: from the menu, the print builds the salary-range table and its report.
    <Fact>
    Public Sub J35_ColabFaixaReferencia_AbrePeloMenuEImprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            ' There is no Cadastros call here, since this test checks only that the menu opens the
            ' screen and the print names its report.
            Dim f As PelmeRa.f76ColabFaxSalImpNv = Menu(Of PelmeRa.f76ColabFaxSalImpNv)(mdi.mnuRelOpc(1))
            Competencia(f.mskCompet, "202612")
            f.opTpRel(0).Value = True
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcfxrf", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J38: with "Gera arquivo" a monthly range is exported as separated values to the file picked
    ' in the save dialog (default <company>_TurnOver.csv).
    <Fact>
    Public Sub J38_HeadCountPeriodo_ExportaArquivo()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Pessoas()
            ' The expected path is the temporary directory plus the company code and
            ' '_TurnOver.csv'. Deleting the file first means the Exists check can pass only if
            ' this print wrote it.
            Dim sArq As String = IO.Path.Combine(HSIS.DiretorioTemp, "E01_TurnOver.csv")
            If IO.File.Exists(sArq) Then IO.File.Delete(sArq)
            Dim f As PelmeRa.f77HeadcountNv = Menu(Of PelmeRa.f77HeadcountNv)(mdi.mnuRelOpc(4))
            f.opSelPeriodo(0).Value = True
            Competencia(f.mskCompet, "202611")
            Competencia(f.mskCompetFinal, "202612")
            Marca(f.LstTpPess, "E1")
            ' With file generation on, the print opens a save dialog, which the ComModal call
            ' answers by clicking its accept button.
            f.chkGerArquivo.Value = 1
            ' the save dialog: its default file name accepted
            ComModal(Of Form)(Sub(d) CType(d.AcceptButton, Button).PerformClick(), Sub() Botao(f.CRTBAR1, "IMPRIME"))
            ' On failure, the message shows the warnings and the expected path, which tells a
            ' refused print apart from a file written elsewhere.
            Assert.True(IO.File.Exists(sArq), String.Join("|", Avisos) & " " & sArq)
            Dim s As String = IO.File.ReadAllText(sArq)
            Assert.Contains("rchdcz", s)
            ' The file holds quoted fields separated by semicolons, with the selection formula
            ' after its label.
            Assert.Contains("""Fórmula de seleção"";""{HEADCOUNT.cghCodEmpresa} = 'E01' AND {HEADCOUNTCOMP.Competencia} >= 202611", s)
        Finally
            Fecha()
        End Try
    End Sub

    ' J38 "Posição Acumulada": the people of the whole range, with the number of competences.
    <Fact>
    Public Sub J38_HeadCountAcumulado_Imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Pessoas()
            Dim f As PelmeRa.f77HeadcountNv = Menu(Of PelmeRa.f77HeadcountNv)(mdi.mnuRelOpc(4))
            ' Option 1 is Posição Acumulada, whose range is read from txeCompet(0) and
            ' txeCompet(1).
            f.opSelPeriodo(1).Value = True
            Competencia(f.txeCompet(0), "202611")
            Competencia(f.txeCompet(1), "202612")
            Marca(f.LstTpPess, "E1")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rchdca", s)
            ' 202611 to 202612 inclusive is two competences, and the final month is 12.
            Assert.Contains("NrComp=2", s)
            Assert.Contains("MesFinal=12", s)
            Assert.Contains("I_PacRelTime", s)
            ' 990381 sorts first, and only its row is checked here.
            Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT cghCodPessoa, cghQtdAtivos, cghQtdAdmitidos, cghQtdDemitidos FROM HEADCOUNT WHERE cghCodEmpresa = 'E01' ORDER BY cghCodPessoa")
            Dim l As New List(Of String)
            Do While Not rs.EOF
                l.Add(rs(0).Value & " " & rs(1).Value & " " & rs(2).Value & " " & rs(3).Value)
                rs.MoveNext()
            Loop
            ' ativos count the months each person worked in the range
            Assert.Equal("990381 2 0 0", l(0))
        Finally
            Fecha()
        End Try
    End Sub

    ' J38 "Posição Acumulada": a person admitted in the range's last month worked one month of it.
    <Fact>
    Public Sub J38_HeadCountAcumulado_ContaOMesDaAdmissao()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Pessoas()
            Dim f As PelmeRa.f77HeadcountNv = Menu(Of PelmeRa.f77HeadcountNv)(mdi.mnuRelOpc(4))
            f.opSelPeriodo(1).Value = True
            Competencia(f.txeCompet(0), "202611")
            Competencia(f.txeCompet(1), "202612")
            Marca(f.LstTpPess, "E1")
            Botao(f.CRTBAR1, "IMPRIME")
            Pagina()
            ' 990382 was admitted on 2026-12-10, so of November and December only December counts,
            ' giving 1.
            Assert.Equal(1, CInt(Valor("SELECT cghQtdAtivos FROM HEADCOUNT WHERE cghCodEmpresa = 'E01' AND cghCodPessoa = 990382")))
        Finally
            Fecha()
        End Try
    End Sub

    ' The screens' checks: each refusal shows its message and prints nothing.
    <Fact>
    Public Sub Criticas_RecusamSemImprimir()
        Dim mdi As PelmeRa.MDICSB = Inicia("E01", "Empresa Rel", "ADMREL", MsgBoxResult.Yes)
        Try
            Cadastros()
            ' Recusa clears the warnings, clicks print, and requires an empty page and exactly one
            ' warning equal to the expected text. Clearing first keeps earlier steps' messages out
            ' of the comparison.
            Dim Recusa = Sub(tb As CRToolBar80.CRTBAR, sAviso As String)
                             Avisos.Clear()
                             Botao(tb, "IMPRIME")
                             Assert.Equal("", Pagina())
                             Assert.Equal({sAviso}, Avisos.ToArray())
                         End Sub

            Dim c As PelmeRa.f76CtrlSalarial = Menu(Of PelmeRa.f76CtrlSalarial)(mdi.mnuRelOpc(5))
            ' Month 13 does not exist, so competence 202613 is refused with message 21.
            Competencia(c.mskCompet, "202613")
            Recusa(c.CRTBAR1, CR77Lib.oErr.CRL_TextoMensagem(21))
            c.Close()

            Dim ev As PelmeRa.f76EvolucaoSalarial = Menu(Of PelmeRa.f76EvolucaoSalarial)(mdi.mnuRelOpc(2))
            ' Unlike J36, only the competence is filled here, and no person type or branch is
            ' picked.
            Competencia(ev.txeCompet, "202603")
            Recusa(ev.CRTBAR1, CR77Lib.oErr.CRL_TextoMensagem(264))
            ev.Close()

            Dim h As PelmeRa.f77HeadcountNv = Menu(Of PelmeRa.f77HeadcountNv)(mdi.mnuRelOpc(4))
            h.opSelPeriodo(0).Value = True
            Competencia(h.mskCompet, "202612")
            ' The final competence 202611 comes before the initial one, 202612.
            Competencia(h.mskCompetFinal, "202611")
            Recusa(h.CRTBAR1, CR77Lib.oErr.CRL_TextoMensagem(283))
            Competencia(h.mskCompet, "202512")
            ' 202512 to 202612 inclusive is 13 competences, one more than the limit of 12.
            Competencia(h.mskCompetFinal, "202612")
            Recusa(h.CRTBAR1, "O intervalo de seleção de competências abrange um período superior a 12 competências!")
            ' No person type is ever ticked on this screen, so the first two refusals show that
            ' the range checks run before the person-type check. Blanking the final competence
            ' lets the print reach that check.
            Competencia(h.mskCompetFinal, "")
            Recusa(h.CRTBAR1, "Selecione um Tipo de Pessoa!")
            h.Close()

            Executa("DELETE FROM RESUMO_SALARIAL WHERE crsCodEmpresa = 'E01'")
            ' This row is planted so the count below can show that the refused print did not touch
            ' the earlier summary.
            Executa("INSERT INTO RESUMO_SALARIAL (crsCodEmpresa, crsNroFilial, crsCodLotacao, crsCodPessoa) VALUES ('E01', 1, 'L1', 990379)")
            Dim r As PelmeRa.f76ResumoSalarial = Menu(Of PelmeRa.f76ResumoSalarial)(mdi.mnuRelOpc(3))
            Competencia(r.mskCompet, "202612")
            ' No payroll is ticked, so the print stops at this check.
            Recusa(r.CRTBAR1, "Selecione uma Folha de Pagamento!")
            ' the last summary is kept
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM RESUMO_SALARIAL WHERE crsCodEmpresa = 'E01'")))
            r.Close()

            Dim rc As PelmeRa.f76ResumoCargoSalario = Menu(Of PelmeRa.f76ResumoCargoSalario)(mdi.mnuRelOpc(6))
            Marca(rc.LstTpPessEfet, "E1 ")
            Marca(rc.LstTpPessTemp, "E1 ")
            Marca(rc.LstTpPessEstag, "E2 ")
            ' 'abc' is not a number, so the print is refused with message 24 even though every
            ' person-type list has a choice.
            rc.txPercEfetivos.Text = "abc"
            Recusa(rc.CRTBAR1, CR77Lib.oErr.CRL_TextoMensagem(24))
            rc.Close()
        Finally
            Fecha()
        End Try
    End Sub

End Class
