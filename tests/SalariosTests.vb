' Salários menu (J18–J23): each screen opened from the main window's menu, behind the licence check.
Public Class SalariosTests

    ' Group G1 of B01 with table TB1 active since 2026-01-01: class CL1 (cargos CG1 and CG2) at
    ' 1000/1100/1200, class CL2 (cargo CG3) at 2000/2200.
    Private Shared Sub Tabela()
        ' The six salary-structure tables are emptied for B01 first, so every test that calls this
        ' starts from exactly the rows below, even after an earlier run left other rows behind.
        For Each t As String In {"CES_GRUPO_ATIVIDADE", "CES_CARGO", "CES_CLASSE_CARGO", "CES_TABSAL_HEADER", "CES_TABSAL_VIGENCIA", "CES_TABSAL_NIVEL"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "B01")
        Next
        ' Only group G1 is created. The screens below set their group list to index 1 to reach it.
        Executa("INSERT INTO CES_GRUPO_ATIVIDADE (CodEmpresa, CodGrupo, Denominacao) VALUES ('B01', 'G1', 'Administrativo')")
        ' Each triple is class, cargo and denomination. CL1 gets CG1 and CG2, CL2 gets CG3, and a
        ' CES_CLASSE_CARGO row links each cargo to its class inside G1.
        For Each c As String() In {New String() {"CL1", "CG1", "Auxiliar"}, New String() {"CL1", "CG2", "Assistente"}, New String() {"CL2", "CG3", "Analista"}}
            Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao) VALUES ('B01', ?, ?)", c(1), c(2))
            Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('B01', 'G1', ?, ?)", c(0), c(1))
        Next
        ' Table TB1 of G1 is made active from 2026-01-01 by the vigência row with Ativa = 1. The
        ' level rows below carry that same date, so the two dates must stay equal.
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela) VALUES ('B01', 'G1', 'TB1')")
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'B01', 'G1', 'TB1', '2026-01-01')")
        ' Each entry is class, level number and value. CL1 climbs 1000, 1100, 1200 and CL2 stops
        ' at 2000, 2200, so CL2 has no third level and its third band column stays empty in J18.
        For Each n As Object() In {New Object() {"CL1", 1, 1000.0}, New Object() {"CL1", 2, 1100.0}, New Object() {"CL1", 3, 1200.0}, New Object() {"CL2", 1, 2000.0}, New Object() {"CL2", 2, 2200.0}}
            Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('B01', 'G1', 'TB1', '2026-01-01', ?, ?, ?)", n(0), n(1), n(2))
        Next
    End Sub

    ' J18: the bands of each class and cargo of the group's active table; print.
    <Fact>
    Public Sub J18_FaixasSalariais_MostraFaixasEImprime()
        ' Opens the main window as ADMSAL of B01. The last argument is the answer given to message
        ' boxes, Ok here because this test expects none.
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Ok)
        Try
            ' Data is written after login and before the screen opens, so the screen reads it when
            ' the group is chosen.
            Tabela()
            ' A screen that grows by itself never lets the click return: a watch closes it when its size changes.
            Dim tam As Drawing.Size
            ' tam starts empty, so the first tick only records the form's size. A later tick that
            ' finds a different size disposes the form, which ends the blocked call; at 200 ms per
            ' tick the growth is caught within a fraction of a second.
            Dim vigia As New Timer With {.Interval = 200}
            AddHandler vigia.Tick, Sub()
                                       For Each x As Form In Application.OpenForms.OfType(Of PelmeRa.f76FaixasSalariais)().ToList()
                                           If Not tam.IsEmpty AndAlso x.Size <> tam Then x.Dispose()
                                           tam = x.Size
                                       Next
                                   End Sub
            vigia.Start()
            ' The watch is already running here, so the group choice below can be cut short if the
            ' screen resizes while it loads.
            Dim f As PelmeRa.f76FaixasSalariais = Menu(Of PelmeRa.f76FaixasSalariais)(mdi.mnuSalOpc(0))
            ' Choosing the group fills the grid. This is the step the watch guards.
            f.cbGrupos.ListIndex = 1
            ' The watch is stopped before the checks, so it cannot dispose the form while the grid
            ' is read or printed.
            vigia.Dispose()
            ' A disposed form here means the watch fired, that is, the screen changed size while
            ' loading.
            Assert.False(f.IsDisposed)
            Dim g = f.grGrade
            Dim linhas As New List(Of String)
            ' Row 0 is the header, so reading starts at row 1. Each row becomes its cells joined
            ' by "|".
            For r As Integer = 1 To g.Rows - 1
                Dim s As String = ""
                For c As Integer = 0 To g.Cols - 1
                    s &= g.TextMatrix(r, c) & "|"
                Next
                ' Rows with no text at all are dropped, so trailing blank grid rows do not count.
                ' In the expected rows, values use "." for thousands and "," for decimals, and
                ' Assistente (CG2) sorts before Auxiliar (CG1), so CG2 sits on the class row.
                If s.Replace("|", "") <> "" Then linhas.Add(s)
            Next
            ' The class row carries the bands; the class's other cargos follow it by name.
            Assert.Equal({"CL1|Assistente|1.000,00|1.100,00|1.200,00|", "|Auxiliar||||", "CL2|Analista|2.000,00|2.200,00||"}, linhas)
            ' No message box may have come up while the grid loaded.
            Assert.Empty(Avisos)
            ' IMPRIME on the toolbar prints. The page text must hold the report name rcfscc and a
            ' selection formula limited to company B01 and group G1.
            Botao(f.CRTBAR1, "IMPRIME")
            Dim s2 As String = Pagina()
            Assert.Contains("rcfscc", s2)
            Assert.Contains("{CES_TABSAL_NIVEL.CodEmpresa} = 'B01' AND {CES_TABSAL_NIVEL.CodGrupo} = 'G1'", s2)
            ' The screen is closed before Fecha runs in Finally.
            f.Close()
        Finally
            ' Runs even when an assertion above fails.
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the stored salary of one person. The tests use it to see whether a screen wrote
    ''' pffValorSalario or left the seeded value.
    ''' </summary>
    Private Shared Function Salario(ByVal lCodPessoa As Integer) As Double
        Return CDbl(Valor("SELECT pffValorSalario FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", lCodPessoa))
    End Function

    ' Persons 990181 (2000) and 990182 (3000) of B01, cargo CG1 level 1.
    Private Shared Sub Pessoas()
        ' Each pair is person code and starting salary. Neither 2000 nor 3000 is a level of CL1,
        ' so tests that need a level match reset the salary first.
        For Each p As Object() In {New Object() {990181, 2000.0}, New Object() {990182, 3000.0}}
            ' Each string is a table and its person column, completed by " = ?" below. All seven
            ' tables these tests write for the two persons are cleared before the rows are
            ' inserted again.
            For Each t As String In {"PESSOA_FUNC WHERE pfuCodPessoa", "PESSOA_PESS WHERE pesCodPessoa", "PESSOA_FIS_FUNC WHERE pffCodPessoa",
                                     "MATRICULA_EXTERNA WHERE mteCodPessoa", "CES_SALARIO_ALTPROG WHERE CodPessoa", "RGL_HISTORICO_SALARIAL WHERE CodPessoa",
                                     "RGL_LOG_APROVACAO WHERE CodPessoa"}
                Executa("DELETE FROM " & t & " = ?", p(0))
            Next
            ' The external registration number is set equal to the person code. That is why the
            ' reports filter on mteNroMatrExterno = 990181 and the grids show the code as
            ' matrícula.
            Executa("INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteCandidato, mteUltSituacao) VALUES ('B01', ?, 1, ?, ?, 0, '1')", p(0), p(0), "Pessoa " & p(0))
            Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuTipoSalario) VALUES (?, '2020-01-01', '1')", p(0))
            Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa) VALUES (?, ?, '1')", p(0), "Pessoa " & p(0))
            ' Both persons start in cargo CG1, class CL1, level 1, whatever their salary; J19
            ' relies on this when it expects level index 1.
            Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffCodClasse, pffNivelSalarial, pffValorSalario) VALUES (?, 'CG1', 'CL1', 1, ?)", p(0), p(1))
        Next
    End Sub

    ' J21: a month's scheduled changes are carried out; other months stay pending; print.
    <Fact>
    Public Sub J21_ProgramadasProcessaMesEImprime()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Ok)
        Try
            Pessoas()
            ' Service 3 with FormaDoReajuste 0 and 10 in PercOuValorReajuste. The asserted outcome
            ' is 2000 × 1.10 = 2200, a 10 percent rise on the seeded salary.
            Executa("INSERT INTO CES_SALARIO_ALTPROG (CodEmpresa, CodPessoa, Competencia, CodServico, FormaDoReajuste, PercOuValorReajuste, Executado) VALUES ('B01', 990181, 202612, 3, 0, 10, 0)")
            ' Service 2 sets the salary straight to SalarioProposto, so 3000 becomes 3500.
            Executa("INSERT INTO CES_SALARIO_ALTPROG (CodEmpresa, CodPessoa, Competencia, CodServico, SalarioProposto, Executado) VALUES ('B01', 990182, 202612, 2, 3500, 0)")
            ' Same person, month 202701. It must not be touched when 2026/12 is processed, so its
            ' 9999 never reaches the salary.
            Executa("INSERT INTO CES_SALARIO_ALTPROG (CodEmpresa, CodPessoa, Competencia, CodServico, SalarioProposto, Executado) VALUES ('B01', 990182, 202701, 2, 9999, 0)")
            Dim f As PelmeRa.f76SalarioProgProcessa = Menu(Of PelmeRa.f76SalarioProgProcessa)(mdi.mnuSalOpc(5))
            ' The competence is typed as year/month and matched against Competencia held as
            ' yyyymm: 2026/12 against 202612.
            f.txeCompet.Text = "2026/12"
            Assert.True(f.cmdProcessa.Enabled)
            Clica(f.cmdProcessa)
            Assert.Empty(Avisos)
            Assert.Equal(2200.0, Salario(990181))
            Assert.Equal(3500.0, Salario(990182))
            ' This row is still Executado = 0, because only rows of the chosen month are carried
            ' out.
            Assert.Equal(0, CInt(Valor("SELECT Executado FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990182 AND Competencia = 202701")))
            ' Exactly the two 202612 rows are marked as done.
            Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM CES_SALARIO_ALTPROG WHERE CodEmpresa = 'B01' AND Executado = 1")))

            ' IMPRIME on the processing screen opens f76RelSalProgramado, which must be the only
            ' one open.
            Botao(f.CRTBAR1, "IMPRIME")
            Dim r As PelmeRa.f76RelSalProgramado = Application.OpenForms.OfType(Of PelmeRa.f76RelSalProgramado)().Single()
            ' optOpc(1) with both competence bounds at 2026/12 gives the range filter 202612 to
            ' 202612. opAltProc(1) selects the processed changes, which shows in the formula as
            ' Executado = 1.
            r.optOpc(1).Value = True
            r.txeCompet(0).Text = "2026/12"
            r.txeCompet(1).Text = "2026/12"
            r.opAltProc(1).Value = True
            Botao(r.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcprsl", s)
            Assert.Contains("{MATRICULA_EXTERNA.mteCodEmpresa} = 'B01'", s)
            Assert.Contains("{CES_SALARIO_ALTPROG.Competencia} >= 202612 AND {CES_SALARIO_ALTPROG.Competencia} <= 202612", s)
            Assert.Contains("{CES_SALARIO_ALTPROG.Executado} = 1", s)
            ' a month that does not exist is refused
            f.txeCompet.Text = "2026/13"
            Clica(f.cmdProcessa)
            ' The impossible month 13 yields exactly one message box, and nothing is processed for
            ' it.
            Assert.Single(Avisos)
        Finally
            Fecha()
        End Try
    End Sub

    ' J20: pending changes listed; the marked one applied (salary and history), the other rejected.
    <Fact>
    Public Sub J20_Aprovacoes_EfetivaERejeita()
        ' the Aprovações item is offered when the module's option 5 (approval of changes) is on at the start
        Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Executa("REPLACE INTO CR_OPCAO_MODULO (modulo, opcao, valor) VALUES (3, 5, '1')")
        ' A second login after the option is written, with message boxes answered Yes. The window
        ' from the first Inicia is not used further.
        Dim mdi As PelmeRa.MDICSB = Entra("B01", "ADMSAL", MsgBoxResult.Yes)
        Try
            Tabela()
            Pessoas()
            ' Motive 02 of characteristic HSTSALAR is described as Promoção. The grid shows it as
            ' "02-Promoção".
            Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
            ' Each pair is person and proposed salary. Both log rows propose cargo CG2 in class
            ' CL1 level 2, with motive 02, on 2026-12-01.
            For Each p As Object() In {New Object() {990181, 2500.0}, New Object() {990182, 3300.0}}
                Executa("INSERT INTO RGL_LOG_APROVACAO (CodPessoa, CodEmpresa, CodEmpresaCargo, NroFilial, NroMatricula, NroRegistro, DATAALTERACAO, CodMotivo, CodCargo, Denominacao, ValorSalario, VariacaoPercentual, CodGrupo, CodClasse, NroNivel) " &
                        "VALUES (?, 'B01', 'B01', 1, ?, 1, '2026-12-01', '02', 'CG2', 'Assistente', ?, 10, 'G1', 'CL1', 2)", p(0), p(0), p(1))
            Next
            Dim f As PelmeRa.f76AprovSalarialIndiv = Menu(Of PelmeRa.f76AprovSalarialIndiv)(mdi.mnuSalOpc(2))
            Dim g = f.grCot
            ' The grid order of the two pending rows is not fixed. l is the row whose column 11
            ' holds 990181 and 3 − l is the other: l = 1 gives 2, l = 2 gives 1.
            Dim l As Integer = If(g.TextMatrix(1, 11) = "990181", 1, 2)
            ' Column 2 shows the matrícula (equal to the person code here), column 3 the name and
            ' column 6 the motive with its description.
            Assert.Equal("990181", g.TextMatrix(l, 2))
            Assert.Equal("Pessoa 990181", g.TextMatrix(l, 3))
            Assert.Equal("02-Promoção", g.TextMatrix(l, 6))
            Assert.Equal("990182", g.TextMatrix(3 - l, 11))
            ' Row and column are set first because the click works on the current cell. Chama then
            ' raises grCot_Click by name, as a user's click would.
            g.Row = l : g.Col = 0
            Chama(f, "grCot_Click")
            Assert.True(f.cmdEfetiva.Enabled)
            ' Efetiva applies the selected change. The salary 2500 and cargo CG2 go to
            ' PESSOA_FIS_FUNC, a history row is written and the log row is removed.
            Clica(f.cmdEfetiva)
            Assert.Empty(Avisos)
            Assert.Equal(2500.0, Salario(990181))
            Assert.Equal("CG2", CStr(Valor("SELECT pffCodCargo FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990181")))
            Assert.Equal(2500.0, CDbl(Valor("SELECT ValorSalario FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181")))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM RGL_LOG_APROVACAO WHERE CodPessoa = 990181")))
            ' the applied row left the list; the other one is rejected
            Assert.Equal("990182", g.TextMatrix(1, 11))
            ' Row 2 is empty, so only one pending change is left.
            Assert.Equal("", g.TextMatrix(2, 11))
            g.Row = 1 : g.Col = 0
            Chama(f, "grCot_Click")
            ' EXCLUI rejects the selected change. Its log row is deleted and the salary stays at
            ' the seeded 3000.
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM RGL_LOG_APROVACAO WHERE CodPessoa = 990182")))
            Assert.Equal(3000.0, Salario(990182))
            Assert.Equal("", g.TextMatrix(1, 11))
        Finally
            ' The option is switched off again even on failure, so later tests log in without
            ' approval on.
            Executa("UPDATE CR_OPCAO_MODULO SET valor = '' WHERE modulo = 3 AND opcao = 5")
            Fecha()
        End Try
    End Sub

    ' J23: employees without a level are listed; the one whose salary is a level of its cargo's class
    ' gets level and class, the other goes to the summary.
    <Fact>
    Public Sub J23_Enquadramento_EnquadraEResumeNaoEnquadrados()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Ok)
        Dim sResumo As String = Nothing
        Try
            Tabela()
            Pessoas()
            ' 990181 loses its level and class and earns 1100. That equals level 2 of class CL1
            ' (1000, 1100, 1200), the class of its cargo CG1.
            Executa("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = 0, pffCodClasse = NULL, pffValorSalario = 1100 WHERE pffCodPessoa = 990181")
            ' 990182 keeps 3000, which is no level of CL1, so it cannot be fitted.
            Executa("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = 0, pffCodClasse = NULL WHERE pffCodPessoa = 990182")
            Dim f As PelmeRa.f77EnquadramentoSalarial = Menu(Of PelmeRa.f77EnquadramentoSalarial)(mdi.mnuSalOpc(8))
            ' Choosing G1 lists the employees of the group who are at level 0.
            f.cbGrupos.ListIndex = 1
            Dim g = f.grGrade
            Dim lista As New List(Of String)
            ' Reading stops at the first row with an empty column 1. For each listed row, the
            ' person code in column 5 is kept and the row is clicked before the run.
            For r As Integer = 1 To g.Rows - 1
                If g.TextMatrix(r, 1).Trim() = "" Then Exit For
                lista.Add(g.TextMatrix(r, 5))
                g.Row = r : g.Col = 0
                Chama(f, "grGrade_Click")
            Next
            ' Sorted because the grid order is not fixed.
            Assert.Equal({"990181", "990182"}, lista.OrderBy(Function(x) x))
            ' Tab 6 holds the fitting command. ComModal handles the summary window it opens by
            ' keeping its caption followed by its one text box, while cmdEnquadrarTabela is
            ' clicked.
            f.SSTab1.Tab = 6
            ComModal(Of Form)(Sub(fm) sResumo = fm.Text & fm.Controls.OfType(Of TextBox)().Single().Text, Sub() Clica(f.cmdEnquadrarTabela))
            Assert.StartsWith("Relação de colaboradores", sResumo)
            ' 1100 matched level 2, so 990181 now has level 2 and class CL1.
            Assert.Equal(2, CInt(Valor("SELECT pffNivelSalarial FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990181")))
            Assert.Equal("CL1", CStr(Valor("SELECT pffCodClasse FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990181")))
            ' 990182 stays at level 0 and appears only in the summary.
            Assert.Equal(0, CInt(Valor("SELECT pffNivelSalarial FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990182")))
            Assert.Contains("990182", sResumo)
            Assert.DoesNotContain("990181", sResumo)
            ' the fitted employee left the list
            Assert.Equal("990182", g.TextMatrix(1, 5))
            ' Row 2 is empty: the grid was refreshed and holds only the unfitted employee.
            Assert.Equal("", g.TextMatrix(2, 1).Trim())
        Finally
            Fecha()
        End Try
    End Sub

    ' J23 variable step: cargo CG1 also in class CL2 (2000/2200); a salary of 2100 is level 1 of CL2.
    <Fact>
    Public Sub J23_Enquadramento_StepVariavel_NivelDentroDaClasse()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Ok)
        Try
            Tabela()
            Pessoas()
            ' CG1 is linked to CL2 as well, so its candidate levels are CL1's 1000, 1100, 1200 and
            ' CL2's 2000, 2200.
            Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('B01', 'G1', 'CL2', 'CG1')")
            ' System option 10 of group 3 is switched on. Finally deletes it, so other tests run
            ' without it.
            Executa("REPLACE INTO CR_OPCAO_SISTEMA (grupo, opcao, valor) VALUES ('3', '10', '1')")
            ' 2100 equals no level. It is above every CL1 level and between CL2 level 1 (2000) and
            ' level 2 (2200), and the expected result is level 1 of CL2, the level just below the
            ' salary.
            Executa("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = 0, pffCodClasse = NULL, pffValorSalario = 2100 WHERE pffCodPessoa = 990181")
            Dim f As PelmeRa.f77EnquadramentoSalarial = Menu(Of PelmeRa.f77EnquadramentoSalarial)(mdi.mnuSalOpc(8))
            f.cbGrupos.ListIndex = 1
            ' Only 990181 is unfitted here, so it is on row 1.
            Assert.Equal("990181", f.grGrade.TextMatrix(1, 5))
            f.grGrade.Row = 1 : f.grGrade.Col = 0
            Chama(f, "grGrade_Click")
            f.SSTab1.Tab = 6
            Clica(f.cmdEnquadrarTabela)
            SemAvisos()
            ' Result: level 1 with class CL2, so the class comes from the matched level and not
            ' from the seeded CL1.
            Assert.Equal(1, CInt(Valor("SELECT pffNivelSalarial FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990181")))
            Assert.Equal("CL2", CStr(Valor("SELECT pffCodClasse FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990181")))
        Finally
            Executa("DELETE FROM CR_OPCAO_SISTEMA WHERE grupo = '3' AND opcao = '10'")
            Fecha()
        End Try
    End Sub

    ' J22: a salary history entry added through the screen is written, printed and deleted.
    <Fact>
    Public Sub J22_Historico_IncluiImprimeExclui()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Try
            Pessoas()
            ' The motive typed below, 02, is this Promoção entry.
            Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
            Dim f As PelmeRa.f77HistoricoSalarial = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
            ' Once the person is set, the tab control must be enabled for editing.
            f.CRMATR1.CR_SetPessoa(990181)
            Assert.True(f.SSTab1.Enabled)
            ' INCLUI opens the edit frame frEdicaoHS. The date is typed as digits only, 01122026,
            ' and is shown later as 01/12/2026.
            Botao(f.CRTBAR1, "INCLUI")
            f.txeData.Text = "01122026"
            f.txMotivoAlter.Text = "02"
            f.txCodCargo.Text = "CG2"
            f.txDenomCargo.Text = "Assistente"
            f.txValor.Text = "2500"
            f.txVarPercentual.Text = "25"
            f.txCodEmpresa.Text = "B01"
            f.txNroFilial.Text = "1"
            f.txNroMatric.Text = "990181"
            f.txNroRegistro.Text = "1"
            ' SALVA writes the RGL_HISTORICO_SALARIAL row with motive 02, cargo CG2 and value
            ' 2500.
            Botao(f.CRTBAR1, "SALVA")
            ' saved once; the edit frame closes ("edição concluída")
            Assert.Empty(Avisos)
            Assert.False(f.frEdicaoHS.Visible)
            Assert.Equal(2500.0, CDbl(Valor("SELECT ValorSalario FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181 AND CodMotivo = '02'")))
            Assert.Equal("CG2", CStr(Valor("SELECT CodCargo FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181")))
            ' print: the salary history report of this employee
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp As PelmeRa.f77HistoricoSalImprime = Application.OpenForms.OfType(Of PelmeRa.f77HistoricoSalImprime)().Single()
            ' opRel(0) picks the salary history report, rahssl, filtered by company B01 and by
            ' external registration 990181.
            imp.opRel(0).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            Dim sPagina As String = Pagina()
            Assert.Contains("rahssl", sPagina)
            Assert.Contains("{MATRICULA_EXTERNA.mteCodEmpresa} = 'B01'", sPagina)
            Assert.Contains("{MATRICULA_EXTERNA.mteNroMatrExterno} = 990181", sPagina)
            imp.Close()
            ' the entry, picked in the grid, is deleted
            Assert.Equal("01/12/2026", f.grCot.TextMatrix(1, 0))
            ' The entry is on row 1 of grCot. Clicking it selects it for EXCLUI, after which the
            ' person has no history rows and the grid row is blank.
            f.grCot.Row = 1 : f.grCot.Col = 0
            Chama(f, "grCot_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181")))
            Assert.Equal("", f.grCot.TextMatrix(1, 0).Trim())
        Finally
            Fecha()
        End Try
    End Sub

    ' J19: an employee picked, the salary changed and saved: history through the history dialog,
    ' and the person's salary.
    <Fact>
    Public Sub J19_ManutencaoIndividual_AlteraSalario()
        Try
            ' AlteraSalario logs in itself, inside this Try, so Fecha runs even if the setup
            ' fails.
            AlteraSalario(False)
            Assert.Equal(1200.0, Salario(990181))
            ' Level index 3 chose level 3, whose value is 1200.
            Assert.Equal(3, CInt(Valor("SELECT pffNivelSalarial FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990181")))
            ' The history row stores the new salary, 1200. Its VariacaoPercentual below is (1200 −
            ' 1000) / 1000 × 100 = 20.
            Assert.Equal(1200.0, CDbl(Valor("SELECT ValorSalario FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181 AND CodMotivo = '02'")))
            ' 1000 to 1200: the history row carries the salary's change
            Assert.Equal(20.0, CDbl(Valor("SELECT VariacaoPercentual FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181 AND CodMotivo = '02'")))
        Finally
            Fecha()
        End Try
    End Sub

    ' J19 reference table TR1 of G1 (class CL1 up to 1000, 2000 and 3000): a salary equal to a limit
    ' is marked in the one band that ends at it.
    <Fact>
    Public Sub J19_ManutencaoIndividual_FaixaDoLimite()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Ok)
        Try
            Tabela()
            Pessoas()
            ' Reference tables are emptied for B01 before TR1 is built, so G1 has only this
            ' reference table.
            For Each t As String In {"CES_TABREF_NIVEL", "CES_TABREF_VIGENCIA", "CES_TABREF_HEADER"}
                Executa("DELETE FROM " & t & " WHERE CodEmpresa = 'B01'")
            Next
            Executa("INSERT INTO CES_TABREF_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao) VALUES ('B01', 'G1', 'TR1', 'Mercado')")
            Executa("INSERT INTO CES_TABREF_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'B01', 'G1', 'TR1', '2026-01-01')")
            ' Levels 1 to 3 of CL1 at n × 1000, that is 1000, 2000 and 3000.
            For n As Integer = 1 To 3
                Executa("INSERT INTO CES_TABREF_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('B01', 'G1', 'TR1', '2026-01-01', 'CL1', ?, ?)", n, n * 1000)
            Next
            ' 990181 keeps 2000 from Pessoas and 990182 is moved to 1000, so both salaries equal a
            ' limit.
            Executa("UPDATE PESSOA_FIS_FUNC SET pffValorSalario = 1000 WHERE pffCodPessoa = 990182")
            Dim f As PelmeRa.f76ManutSalarialIndiv = Menu(Of PelmeRa.f76ManutSalarialIndiv)(mdi.mnuSalOpc(1))
            ' Each entry is person, expected marked row of grDistr and the text shown there. 2000
            ' ends the band of row 1 and 1000 ends the band of row 0; the band that starts at the
            ' limit stays unmarked.
            For Each p As Object() In {New Object() {990181, 1, "2.000,00"}, New Object() {990182, 0, "1.000,00"}}
                f.CRMATR1.CR_SetPessoa(CInt(p(0)))
                ' lblCodTabRef shows the reference table found for the person's group.
                Assert.Equal("TR1", f.lblCodTabRef.Caption)
                Dim marcadas As New List(Of String)
                ' Column 3 of rows 0 to 3 is read. Exactly one row carries the salary and the
                ' other three stay empty.
                For r As Integer = 0 To 3
                    marcadas.Add(f.grDistr.TextMatrix(r, 3))
                Next
                Dim esperado As New List(Of String) From {"", "", "", ""}
                esperado(CInt(p(1))) = CStr(p(2))
                Assert.Equal(esperado, marcadas)
            Next
        Finally
            Fecha()
        End Try
    End Sub

    ' With approval switched on in Opções the change waits in the approval log (picked up by J20); the salary stays.
    <Fact>
    Public Sub J19_ComAprovacao_VaiParaOLog()
        Try
            ' With approval on, saving leaves the salary at 1000.
            AlteraSalario(True)
            Assert.Equal(1000.0, Salario(990181))
            ' 1200, the level 3 value, waits in RGL_LOG_APROVACAO, and no history row exists.
            Assert.Equal(1200.0, CDbl(Valor("SELECT ValorSalario FROM RGL_LOG_APROVACAO WHERE CodPessoa = 990181 AND CodMotivo = '02'")))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = 990181")))
        Finally
            ' Approval is switched off again for later logins, even on failure.
            Executa("UPDATE CR_OPCAO_MODULO SET valor = '' WHERE modulo = 3 AND opcao = 5")
            Fecha()
        End Try
    End Sub

    ' Opened from the menu (inside the caller's Try): employee 990181 at 1000 moved to level 3 and saved.
    Private Sub AlteraSalario(ByVal bAprov As Boolean)
        ' Message boxes are answered Yes in this session.
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        ' When bAprov is set, Aprovacao handles the Opções window opened by mnuOpcoes before any
        ' data is set up, so approval is on when the save runs.
        If bAprov Then ComModal(Of Form)(AddressOf Aprovacao, Sub() Clica(mdi.mnuOpcoes))
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
        Tabela()
        Pessoas()
        ' 990181 starts at 1000, the value of CL1 level 1, so the screen opens with level 1
        ' selected.
        Executa("UPDATE PESSOA_FIS_FUNC SET pffValorSalario = 1000 WHERE pffCodPessoa = 990181")
        Dim f As PelmeRa.f76ManutSalarialIndiv = Menu(Of PelmeRa.f76ManutSalarialIndiv)(mdi.mnuSalOpc(1))
        f.CRMATR1.CR_SetPessoa(990181)
        Assert.Equal("CG1", f.txCargo.Text)
        Assert.Equal("1.000,00", f.txValor.Text)
        ' The combo index equals the level number: index 1 is level 1.
        Assert.Equal(1, f.cbNiveis.ListIndex)
        ' level 3 of class CL1
        f.cbNiveis.ListIndex = 3
        ' Picking level 3 replaces the value with 1200. Here the field shows no thousands
        ' separator, unlike when the person is loaded.
        Assert.Equal("1200,00", f.txValor.Text)
        ' SALVA opens the history dialog fDadosHistorico, which Historico answers with a date and
        ' motive 02.
        ComModal(Of CRHstSal80.fDadosHistorico)(AddressOf Historico, Sub() Botao(f.CRTBAR1, "SALVA"))
        Assert.Empty(Avisos)
    End Sub

    ' Opções: option 5 (approval of salary changes) set to 1 and saved.
    Private Shared Sub Aprovacao(ByVal d As Form)
        ' The Opções window has one grid. Column 0 holds the option number and column 2 its value.
        Dim g As DataGridView = d.Controls.OfType(Of DataGridView)().Single()
        ' Single requires exactly one row for option 5.
        g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = 5).Cells(2).Value = "1"
        ' cmdOK is searched through nested controls as well (the True argument), then clicked to
        ' save.
        Clica(CType(d.Controls.Find("cmdOK", True)(0), Button))
    End Sub

    ' J19 scheduled change: INCLUI on the Programação tab opens f76SalarioProgramacao; a direct
    ' change (service 2) for 2027/01 is written to CES_SALARIO_ALTPROG for J21 to carry out.
    <Fact>
    Public Sub J19_Programacao_IncluiAlteracaoDireta()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
        Try
            Tabela()
            Pessoas()
            Dim f As PelmeRa.f76ManutSalarialIndiv = Menu(Of PelmeRa.f76ManutSalarialIndiv)(mdi.mnuSalOpc(1))
            f.CRMATR1.CR_SetPessoa(990181)
            ' Tab 3 is Programação. INCLUI there opens f76SalarioProgramacao modally, and the
            ' first lambda handles it.
            f.SSTab1.Tab = 3
            ComModal(Of PelmeRa.f76SalarioProgramacao)(Sub(p)
                                                           ' Tab 2 of the scheduling window is the direct
                                                           ' change: competence 2027/01, motive 02 and proposed
                                                           ' salary 1500.
                                                           p.SSTab1.Tab = 2
                                                           p.txeCompet.Text = "2027/01"
                                                           p.txCodMotivo.Text = "02"
                                                           p.txASSalarioProp.Text = "1500"
                                                           Botao(p.CRTBAR1, "SALVA")
                                                       End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            Assert.Empty(Avisos)
            ' Stored as service 2 for month 202701, not executed, so J21's processing would carry
            ' it out.
            Assert.Equal(1500.0, CDbl(Valor("SELECT SalarioProposto FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990181 AND Competencia = 202701 AND CodServico = 2 AND Executado = 0")))
        Finally
            Fecha()
        End Try
    End Sub

    ' J19 scheduled changes on one open form: a new position (CG3, group G1), then a horizontal
    ' move, which proposes no group.
    <Fact>
    Public Sub J19_Programacao_MovimentoHorizontalAposNovoCargo()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
        Try
            Tabela()
            Pessoas()
            Dim f As PelmeRa.f76ManutSalarialIndiv = Menu(Of PelmeRa.f76ManutSalarialIndiv)(mdi.mnuSalOpc(1))
            f.CRMATR1.CR_SetPessoa(990181)
            f.SSTab1.Tab = 3
            ComModal(Of PelmeRa.f76SalarioProgramacao)(Sub(p)
                                                           p.txeCompet.Text = "2027/01"
                                                           p.txCodMotivo.Text = "02"
                                                           ' The picker's result is set to CG3 and PL1_Change
                                                           ' is raised with (0, True), as when a cargo is
                                                           ' picked. Level index 1 then selects level 1 of
                                                           ' CG3's class.
                                                           p.PL1.Retorno1 = "CG3"
                                                           Chama(p, "PL1_Change", CShort(0), True)
                                                           p.cbNiveis.ListIndex = 1
                                                           ' The first save writes a service 0 row proposing
                                                           ' the new cargo, with group G1.
                                                           Botao(p.CRTBAR1, "SALVA")
                                                           ' Tab 1 with cbNiveisAtual at index 2 is a move
                                                           ' within the current class to level 2, CL1's 1100.
                                                           p.SSTab1.Tab = 1
                                                           p.cbNiveisAtual.ListIndex = 2
                                                           Botao(p.CRTBAR1, "SALVA")
                                                       End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            Assert.Empty(Avisos)
            Assert.Equal("G1", CStr(Valor("SELECT CodGrupoProposto FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990181 AND CodServico = 0")))
            Assert.Equal(1100.0, CDbl(Valor("SELECT SalarioProposto FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990181 AND CodServico = 1")))
            ' A null or missing group turns into "" through the & "" concatenation, so the check
            ' passes only when no group was proposed.
            Assert.Equal("", Valor("SELECT CodGrupoProposto FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990181 AND CodServico = 1") & "")
        Finally
            Fecha()
        End Try
    End Sub

    ' The history dialog answered: change date 01/12/2026, motive 02, OK.
    Private Shared Sub Historico(ByVal d As CRHstSal80.fDadosHistorico)
        ' Text boxes are taken in the dialog's control order: the first holds the date, the second
        ' the motive.
        Dim tx As List(Of TextBox) = d.Controls.OfType(Of TextBox)().ToList()
        tx(0).Text = "01/12/2026"
        tx(1).Text = "02"
        ' AcceptButton is the dialog's confirming button, and clicking it accepts the data.
        Clica(CType(d.AcceptButton, Button))
    End Sub

    ' The picker's row that starts with sTexto, chosen.
    Private Shared Sub Escolhe(ByVal pl As CRPLst80.fPickList, ByVal sTexto As String)
        ' The located text positions the list, and OK takes that row.
        pl.txLocaliza.Text = sTexto
        Clica(pl.cmdOK)
    End Sub

    ' J19 bonuses: one added on the Gratificações tab (bonus row and its history), its rubric edited, then deleted.
    <Fact>
    Public Sub J19_Gratificacoes_IncluiEditaExclui()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
        Try
            Tabela()
            Pessoas()
            ' The person's bonus rows and B01's bonus tables are cleared first, so the pickers
            ' offer only TG1, GR1 and rubrics 10 and 20.
            For Each s As String In {"DELETE FROM GRATIF_PESSOA WHERE gpsCodPessoa = 990181", "DELETE FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = 990181", "DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = 'B01'", "DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = 'B01'"}
                Executa(s)
            Next
            ' Table TG1, valid from 2026-01-01, holds one bonus: GR1 Chefia at 300.
            Executa("INSERT INTO GRATIFICACAO (gtfCodEmpresa, gtfCodTabela, gtfDataVigencia, gtfDenominacao) VALUES ('B01', 'TG1', '2026-01-01', 'Funções')")
            Executa("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao) VALUES ('B01', 'TG1', '2026-01-01', 'GR1', 'Chefia', 300)")
            Executa("DELETE FROM RUBRICA WHERE rubCodEmpresa = 'B01'")
            ' Two rubrics of type P: 10 for the first choice, 20 for the edit.
            Executa("INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubTipo) VALUES ('B01', '10', 'Gratificação', 'P'), ('B01', '20', 'Função', 'P')")
            Dim f As PelmeRa.f76ManutSalarialIndiv = Menu(Of PelmeRa.f76ManutSalarialIndiv)(mdi.mnuSalOpc(1))
            f.CRMATR1.CR_SetPessoa(990181)
            ' Tab 2 is Gratificações, where INCLUI shows frEdicaoGrat.
            f.SSTab1.Tab = 2
            Botao(f.CRTBAR1, "INCLUI")
            Assert.True(f.frEdicaoGrat.Visible)
            ' table, value and rubric, each from its own list on the one picker
            ComModal(Of CRPLst80.fPickList)(Sub(pl) Escolhe(pl, "TG1"), Sub() Clica(f.cmdPList(1)))
            ComModal(Of CRPLst80.fPickList)(Sub(pl) Escolhe(pl, "GR1"), Sub() Clica(f.cmdPList(2)))
            ComModal(Of CRPLst80.fPickList)(Sub(pl) Escolhe(pl, "10"), Sub() Clica(f.cmdPList(3)))
            ' SALVA asks for history data through Historico. Then the bonus row and a 300 history
            ' entry are written and the frame closes.
            ComModal(Of CRHstSal80.fDadosHistorico)(AddressOf Historico, Sub() Botao(f.CRTBAR1, "SALVA"))
            Assert.Empty(Avisos)
            Assert.False(f.frEdicaoGrat.Visible)
            Assert.Equal(10, CInt(Valor("SELECT gpsCodRubrica FROM GRATIF_PESSOA WHERE gpsCodPessoa = 990181 AND gpsCodGratificacao = 'GR1'")))
            Assert.Equal(300.0, CDbl(Valor("SELECT ValorGratificacao FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = 990181 AND CodGratificacao = 'GR1'")))
            ' grCot shows the bonus code and its value in Brazilian format.
            Assert.Equal("GR1", f.grCot.TextMatrix(1, 0))
            Assert.Equal("300,00", f.grCot.TextMatrix(1, 1))
            ' edit: the row double-clicked opens it; a new rubric is picked and confirmed
            f.grCot.Row = 1 : f.grCot.Col = 0
            Chama(f, "grCot_DblClick")
            Assert.True(f.frEdicaoGrat.Visible)
            Assert.Equal("Chefia", f.txDenom.Text)
            ' Picking rubric 20 on an opened bonus asks for confirmation. The session's Yes answer
            ' lets it write at once, updating the single row rather than adding one.
            ComModal(Of CRPLst80.fPickList)(Sub(pl) Escolhe(pl, "20"), Sub() Clica(f.cmdPList(3)))
            Assert.Equal({"Confirma a alteração da rubrica?"}, Avisos)
            ' Cleared so the next assertion sees only the delete's message.
            Avisos.Clear()
            Assert.Equal(20, CInt(Valor("SELECT gpsCodRubrica FROM GRATIF_PESSOA WHERE gpsCodPessoa = 990181 AND gpsCodGratificacao = 'GR1'")))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM GRATIF_PESSOA WHERE gpsCodPessoa = 990181")))
            ' delete: the history keeps a zero-value entry
            f.grCot.Row = 1 : f.grCot.Col = 0
            Chama(f, "grCot_DblClick")
            ' EXCLUI on the opened bonus asks for history data and a confirmation, then removes
            ' the bonus row.
            ComModal(Of CRHstSal80.fDadosHistorico)(AddressOf Historico, Sub() Botao(f.CRTBAR1, "EXCLUI"))
            Assert.Equal({"Confirma a operação?"}, Avisos)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM GRATIF_PESSOA WHERE gpsCodPessoa = 990181")))
            Assert.Equal(0.0, CDbl(Valor("SELECT ValorGratificacao FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = 990181 AND CodGratificacao = 'GR1'")))
            Assert.Equal("", f.grCot.TextMatrix(1, 0))
        Finally
            Fecha()
        End Try
    End Sub

    ' J19 "Limpa programação passada": the changes already carried out are cleared; the pending one stays.
    <Fact>
    Public Sub J19_Programacao_LimpaAsExecutadas()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Try
            Tabela()
            Pessoas()
            ' One change already carried out in 202601 and one pending in 202701.
            Executa("INSERT INTO CES_SALARIO_ALTPROG (CodEmpresa, CodPessoa, Competencia, CodServico, SalarioProposto, Executado) VALUES ('B01', 990181, 202601, 2, 1500, 1), ('B01', 990181, 202701, 2, 1600, 0)")
            Dim f As PelmeRa.f76ManutSalarialIndiv = Menu(Of PelmeRa.f76ManutSalarialIndiv)(mdi.mnuSalOpc(1))
            f.CRMATR1.CR_SetPessoa(990181)
            f.SSTab1.Tab = 3
            ' cmdLimpa removes only the executed row.
            Clica(f.cmdLimpa)
            SemAvisos()
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990181")))
            Assert.Equal(202701, CInt(Valor("SELECT Competencia FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990181")))
        Finally
            Fecha()
        End Try
    End Sub

    ' J22 bonus history: an entry added on the Gratificações tab is written, shown and deleted.
    <Fact>
    Public Sub J22_HistoricoGratificacao_IncluiExclui()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Try
            Pessoas()
            ' Pessoas does not clear the bonus history table, so the person's rows are removed
            ' here.
            Executa("DELETE FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = 990181")
            Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES ('HSTSALAR', '02', 'Promoção')")
            Dim f As PelmeRa.f77HistoricoSalarial = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
            f.CRMATR1.CR_SetPessoa(990181)
            ' Tab 1 is Gratificações. INCLUI there shows frEdicaoHG, which is filled field by
            ' field, the date again typed as digits.
            f.SSTab1.Tab = 1
            Botao(f.CRTBAR1, "INCLUI")
            f.txeHGData.Text = "01122026"
            f.txHGCodMotivo.Text = "02"
            ' TG1 and GR1 are typed, not picked, and this test writes no GRATIFICACAO rows.
            f.txHGCodTab.Text = "TG1"
            f.txHGDataVigencia.Text = "01/01/2026"
            f.txHGCodGratif.Text = "GR1"
            f.txHGDenomGratif.Text = "Chefia"
            f.txHGValor.Text = "300"
            f.txHGVarPercentual.Text = "0"
            ' Saving writes 300 for TG1/GR1 and hides the frame. grGrat then lists the entry by
            ' its date.
            Botao(f.CRTBAR1, "SALVA")
            Assert.Empty(Avisos)
            Assert.False(f.frEdicaoHG.Visible)
            Assert.Equal(300.0, CDbl(Valor("SELECT ValorGratificacao FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = 990181 AND CodTabela = 'TG1' AND CodGratificacao = 'GR1'")))
            Assert.Equal("01/12/2026", f.grGrat.TextMatrix(1, 0))
            f.grGrat.Row = 1 : f.grGrat.Col = 0
            ' Clicking row 1 selects it, and EXCLUI removes the person's only bonus history row.
            Chama(f, "grGrat_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = 990181")))
            Assert.Equal("", f.grGrat.TextMatrix(1, 0).Trim())
        Finally
            Fecha()
        End Try
    End Sub

    ' J22 print from the Gratificações tab, the report option left as the screen opens.
    <Fact>
    Public Sub J22_HistoricoGratificacao_ImprimeComAOpcaoInicial()
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Try
            Pessoas()
            Dim f As PelmeRa.f77HistoricoSalarial = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
            f.CRMATR1.CR_SetPessoa(990181)
            f.SSTab1.Tab = 1
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp As PelmeRa.f77HistoricoSalImprime = Application.OpenForms.OfType(Of PelmeRa.f77HistoricoSalImprime)().Single()
            ' opRel is left as the screen set it when opened from tab 1. The page must name the
            ' bonus history report, rahsgr.
            Botao(imp.CRTBAR1, "IMPRIME")
            Assert.Contains("rahsgr", Pagina())
            Assert.Empty(Avisos)
        Finally
            Fecha()
        End Try
    End Sub

    ' The complementary pay and grade tabs are shown for CST0007 only.
    Private Shared Function AbreHistoricoCST0007() As PelmeRa.f77HistoricoSalarial
        ' Login happens here, inside the caller's Try.
        Dim mdi As PelmeRa.MDICSB = Inicia("B01", "Empresa Salarios", "ADMSAL", MsgBoxResult.Yes)
        Pessoas()
        ' The person's complementary pay and grade rows are cleared so both grids start empty.
        Executa("DELETE FROM HIST_SALARIO_COMPL WHERE hscCodPessoa = 990181")
        Executa("DELETE FROM HIST_SALARIO_GRADE WHERE hsgCodPessoa = 990181")
        ' CustomID is set before the menu opens the screen. Callers keep the old value and restore
        ' it in Finally, since HSIS.CustomID stays set for the tests that follow.
        HSIS.CustomID = "CST0007"
        Dim f As PelmeRa.f77HistoricoSalarial = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
        f.CRMATR1.CR_SetPessoa(990181)
        Return f
    End Function

    ' J22 complementary pay: added and edited through f76HistSalRemCompEdita, then deleted.
    <Fact>
    Public Sub J22_RemuneracaoComplementar_IncluiEditaExclui()
        ' Kept before AbreHistoricoCST0007 changes it.
        Dim sCustom As String = HSIS.CustomID
        Try
            Dim f As PelmeRa.f77HistoricoSalarial = AbreHistoricoCST0007()
            ' Tab 2 holds complementary pay. INCLUI opens f76HistSalRemCompEdita, which saves
            ' date, motive 02, Anuênio and 150.
            f.SSTab1.Tab = 2
            ComModal(Of PelmeRa.f76HistSalRemCompEdita)(Sub(e)
                                                            e.txeData.Text = "01/12/2026"
                                                            e.txMotivoAlter.Text = "02"
                                                            e.txDenom.Text = "Anuênio"
                                                            e.txValor.Text = "150"
                                                            Botao(e.CRTBAR1, "SALVA")
                                                        End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            Assert.Empty(Avisos)
            ' Stored as hscValor 150 under motive 02 and date 2026-12-01, and listed in grRem as
            ' 01/12/2026.
            Assert.Equal(150.0, CDbl(Valor("SELECT hscValor FROM HIST_SALARIO_COMPL WHERE hscCodPessoa = 990181 AND hscTipoAlteracao = '02' AND hscDataAlteracao = '2026-12-01'")))
            Assert.Equal("01/12/2026", f.grRem.TextMatrix(1, 0))
            f.grRem.Row = 1 : f.grRem.Col = 0
            ' Double-clicking the selected row opens the same editor with the entry, and only the
            ' value changes, to 175.
            ComModal(Of PelmeRa.f76HistSalRemCompEdita)(Sub(e)
                                                            e.txValor.Text = "175"
                                                            Botao(e.CRTBAR1, "SALVA")
                                                        End Sub, Sub() Chama(f, "grRem_DblClick"))
            Assert.Empty(Avisos)
            Assert.Equal(175.0, CDbl(Valor("SELECT hscValor FROM HIST_SALARIO_COMPL WHERE hscCodPessoa = 990181")))
            f.grRem.Row = 1 : f.grRem.Col = 0
            ' The click selects the row, then EXCLUI deletes it.
            Chama(f, "grRem_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM HIST_SALARIO_COMPL WHERE hscCodPessoa = 990181")))
        Finally
            ' Restored before Fecha, even when an assertion failed.
            HSIS.CustomID = sCustom
            Fecha()
        End Try
    End Sub

    ' J22 grade: a condition added and edited through f76HistSalGradeEdita, then deleted.
    <Fact>
    Public Sub J22_Grade_IncluiEditaExclui()
        Dim sCustom As String = HSIS.CustomID
        Try
            Dim f As PelmeRa.f77HistoricoSalarial = AbreHistoricoCST0007()
            ' Tab 3 holds the grade. A condition C1 with motive 11 is added, edited to C2 and
            ' deleted, each step checked through hsgCondicao.
            f.SSTab1.Tab = 3
            ComModal(Of PelmeRa.f76HistSalGradeEdita)(Sub(e)
                                                          e.txeData.Text = "01/12/2026"
                                                          e.txMotivoAlter.Text = "11"
                                                          e.txCondicao.Text = "C1"
                                                          Botao(e.CRTBAR1, "SALVA")
                                                      End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            Assert.Empty(Avisos)
            Assert.Equal("C1", CStr(Valor("SELECT hsgCondicao FROM HIST_SALARIO_GRADE WHERE hsgCodPessoa = 990181 AND hsgTipoAlteracao = '11' AND hsgDataAlteracao = '2026-12-01'")))
            Assert.Equal("01/12/2026", f.grGrade.TextMatrix(1, 0))
            f.grGrade.Row = 1 : f.grGrade.Col = 0
            ComModal(Of PelmeRa.f76HistSalGradeEdita)(Sub(e)
                                                          e.txCondicao.Text = "C2"
                                                          Botao(e.CRTBAR1, "SALVA")
                                                      End Sub, Sub() Chama(f, "grGrade_DblClick"))
            Assert.Empty(Avisos)
            Assert.Equal("C2", CStr(Valor("SELECT hsgCondicao FROM HIST_SALARIO_GRADE WHERE hsgCodPessoa = 990181")))
            f.grGrade.Row = 1 : f.grGrade.Col = 0
            Chama(f, "grGrade_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM HIST_SALARIO_GRADE WHERE hsgCodPessoa = 990181")))
        Finally
            HSIS.CustomID = sCustom
            Fecha()
        End Try
    End Sub

    ' J21-J23, company B21: group G1 with table TB1 (cargo CG1 in class CL1 at 1000, cargo CG2
    ' in class CL2 at 2000) and person 990211 in CG1 earning 1000; message boxes answered Yes.
    Private Shared Function Base19() As PelmeRa.MDICSB
        ' Assigning to the function's name returns this main window once the data below is in
        ' place. Company B21 keeps these rows apart from B01's.
        Base19 = Inicia("B21", "Empresa B21", "ADMB21", MsgBoxResult.Yes)
        For Each t As String In {"CES_GRUPO_ATIVIDADE", "CES_CARGO", "CES_CLASSE_CARGO", "CES_TABSAL_HEADER", "CES_TABSAL_VIGENCIA", "CES_TABSAL_NIVEL"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = 'B21'")
        Next
        Executa("INSERT INTO CES_GRUPO_ATIVIDADE (CodEmpresa, CodGrupo, Denominacao) VALUES ('B21', 'G1', 'Administrativo')")
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela) VALUES ('B21', 'G1', 'TB1')")
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'B21', 'G1', 'TB1', '2026-01-01')")
        ' Each entry is class, cargo, denomination and the value of its single level, level 1: CL1
        ' at 1000, CL2 at 2000.
        For Each c As Object() In {New Object() {"CL1", "CG1", "Auxiliar", 1000.0}, New Object() {"CL2", "CG2", "Analista", 2000.0}}
            Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao) VALUES ('B21', ?, ?)", c(1), c(2))
            Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('B21', 'G1', ?, ?)", c(0), c(1))
            Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('B21', 'G1', 'TB1', '2026-01-01', ?, 1, ?)", c(0), c(3))
        Next
        ' The person's rows are cleared from six tables, each string completed by " = 990211".
        For Each t As String In {"PESSOA_FUNC WHERE pfuCodPessoa", "PESSOA_PESS WHERE pesCodPessoa", "PESSOA_FIS_FUNC WHERE pffCodPessoa",
                                 "MATRICULA_EXTERNA WHERE mteCodPessoa", "CES_SALARIO_ALTPROG WHERE CodPessoa", "RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa"}
            Executa("DELETE FROM " & t & " = 990211")
        Next
        Executa("INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteCandidato, mteUltSituacao) VALUES ('B21', 990211, 1, 990211, 'Pessoa 990211', 0, '1')")
        Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuTipoSalario) VALUES (990211, '2020-01-01', '1')")
        Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa) VALUES (990211, 'Pessoa 990211', '1')")
        ' pffCodTabSalarial holds the group code G1. The vertical move test checks this column
        ' after processing.
        Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffCodClasse, pffNivelSalarial, pffValorSalario, pffCodTabSalarial) VALUES (990211, 'CG1', 'CL1', 1, 1000, 'G1')")
    End Function

    ' J21: a vertical move carried out leaves the person in the proposed cargo and group.
    <Fact>
    Public Sub J21_MovimentacaoVertical_GravaOGrupoProposto()
        Dim mdi As PelmeRa.MDICSB = Base19()
        Try
            ' Service 0 is a move to cargo CG2, class CL2, level 1 of TB1 at 2000 and group G1,
            ' for month 202612.
            Executa("INSERT INTO CES_SALARIO_ALTPROG (CodEmpresa, CodPessoa, Competencia, CodServico, CodCargoProposto, CodGrupoProposto, CodClasseProposta, CodTabelaProposta, VigTabelaProposta, NroNivelProposto, SalarioProposto, Executado) " &
                          "VALUES ('B21', 990211, 202612, 0, 'CG2', 'G1', 'CL2', 'TB1', '2026-01-01', 1, 2000, 0)")
            Dim f As PelmeRa.f76SalarioProgProcessa = Menu(Of PelmeRa.f76SalarioProgProcessa)(mdi.mnuSalOpc(5))
            f.txeCompet.Text = "2026/12"
            Clica(f.cmdProcessa)
            SemAvisos()
            ' After processing, the cargo is CG2 and pffCodTabSalarial holds the proposed group.
            Assert.Equal("CG2", CStr(Valor("SELECT pffCodCargo FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990211")))
            Assert.Equal("G1", CStr(Valor("SELECT pffCodTabSalarial FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990211")))
        Finally
            Fecha()
        End Try
    End Sub

    ' J22: Incluir on the Gratificações tab of the history shows the bonus-history edit frame.
    <Fact>
    Public Sub J22_HistoricoGratificacao_IncluiMostraOQuadro()
        Dim mdi As PelmeRa.MDICSB = Base19()
        Try
            Dim f As PelmeRa.f77HistoricoSalarial = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
            f.CRMATR1.CR_SetPessoa(990211)
            f.SSTab1.Tab = 1
            Botao(f.CRTBAR1, "INCLUI")
            Assert.True(f.frEdicaoHG.Visible)
        Finally
            Fecha()
        End Try
    End Sub

    ' J22: with the edit masks set, Imprimir prints the salary history.
    <Fact>
    Public Sub J22_HistoricoImprime_ComMascarasDeEdicao()
        Dim mdi As PelmeRa.MDICSB = Base19()
        Try
            ' Four global edit masks are written before printing, each entry being mask number,
            ' mask and format. REPLACE keeps one row per mask number across runs.
            For Each m As Object() In {New Object() {4, "##.###.###/####-##", "@@.@@@.@@@/@@@@-@@"}, New Object() {5, "##.###.#####/##", "@@.@@@.@@@@@/@@"},
                                       New Object() {6, "###.###.###-##", "@@@.@@@.@@@-@@"}, New Object() {14, "###.#####.##-#", "@@@.@@@@@.@@-@"}}
                Executa("REPLACE INTO CR_MASCARA_EDICAO (nroMascara, escopo, mascara, formato) VALUES (?, 'global', ?, ?)", m(0), m(1), m(2))
            Next
            Dim f As PelmeRa.f77HistoricoSalarial = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
            f.CRMATR1.CR_SetPessoa(990211)
            ' Printed straight from the first tab, with opRel(0) picking the salary history report
            ' rahssl.
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp As PelmeRa.f77HistoricoSalImprime = Application.OpenForms.OfType(Of PelmeRa.f77HistoricoSalImprime)().Single()
            imp.opRel(0).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            SemAvisos()
            Assert.Contains("rahssl", Pagina())
        Finally
            Fecha()
        End Try
    End Sub

    ' J23: on the Cargo tab, Seleciona Todos ticks every cargo of the group; Desmarca Todos clears them.
    <Fact>
    Public Sub J23_Enquadramento_SelecionaEDesmarcaTodos()
        Dim mdi As PelmeRa.MDICSB = Base19()
        Try
            Dim f As PelmeRa.f77EnquadramentoSalarial = Menu(Of PelmeRa.f77EnquadramentoSalarial)(mdi.mnuSalOpc(8))
            f.cbGrupos.ListIndex = 1
            f.SSTab1.Tab = 3
            Clica(f.cmdSelTodos_003)
            Assert.Equal(2, CInt(f.lstCargo.SelCount))
            Clica(f.cmdDesmTodos_003)
            Assert.Equal(0, CInt(f.lstCargo.SelCount))
        Finally
            Fecha()
        End Try
    End Sub

End Class
