' Reajustes (J24-J27): the screens of Salários > Reajustes opened from the main window's menu.
Public Class ReajustesTests

    ''' <summary>
    ''' This is the text the timer types into a pick list's locate box. Each test sets it just
    ''' before clicking the button that opens the list. An empty value submits the list with nothing
    ''' typed.
    ''' </summary>
    Private Shared Escolha As String = ""
    ''' <summary>
    ''' This timer is created by Abre and disposed by Sai. It is shared so that Sai can reach the
    ''' instance Abre made.
    ''' </summary>
    Private Shared Prompts As Timer

    ' Company C01 behind the licence check, message boxes answered pResposta; a timer fills the
    ' history prompt (its date, reason 02) and picks the row starting with Escolha in a pick list.
    Private Shared Function Abre(ByVal pResposta As MsgBoxResult) As PelmeRa.MDICSB
        ' Inicia returns the main window, which the tests use to reach the Reajustes menu items.
        Abre = Inicia("C01", "Empresa Reajuste", "REAJ", pResposta)
        ' The prompts are modal and open while a click is still running. A WinForms timer ticks
        ' through the UI message loop, which a modal dialog keeps pumping, so polling every 150 ms
        ' reaches them.
        Prompts = New Timer With {.Interval = 150}
        AddHandler Prompts.Tick, Sub()
                                     ' OpenForms is copied to a list first, because clicking OK
                                     ' closes a form, and that would change the collection during
                                     ' the loop.
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If TypeOf f Is CRHstSal80.fDadosHistorico Then
                                             ' The index relies on the order of the dialog's text
                                             ' boxes in Controls. Reordering them would type the
                                             ' reason into a different box.
                                             f.Controls.OfType(Of TextBox)().ToList()(1).Text = "02"
                                             ' The dialog's AcceptButton is its default button, so
                                             ' clicking it confirms the prompt as the Enter key
                                             ' would.
                                             CType(f.AcceptButton, Button).PerformClick()
                                         ElseIf TypeOf f Is CRPLst80.fPickList Then
                                             Dim pl As CRPLst80.fPickList = CType(f, CRPLst80.fPickList)
                                             ' The locate text is filled before OK, so the row
                                             ' matching Escolha is the one accepted.
                                             pl.txLocaliza.Text = Escolha
                                             pl.cmdOK.PerformClick()
                                         End If
                                     Next
                                 End Sub
        ' The timer starts only after Inicia returns, so it handles only the prompts raised by the
        ' test's own clicks.
        Prompts.Start()
    End Function

    Private Shared Sub Sai()
        ' The timer is disposed before Fecha, so it stops ticking before the forms close and
        ' cannot act on forms opened by a later test.
        Prompts.Dispose()
        Fecha()
    End Sub

    ' J27: bonus table GA of 01/01/2026 raised by 1,10 into GB of 01/12/2026; raising again asks
    ' before overwriting and a "No" leaves the table as it was.
    <Fact>
    Public Sub J27_Gratificacoes_reajusta_tabela_em_nova_tabela()
        ' Every message box is answered No. The second raise below relies on this so that the
        ' existing GB is not overwritten.
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.No)
        ' Both bonus tables are cleared for C01, so GB from an earlier run cannot make the first
        ' raise ask to overwrite.
        Executa("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "C01")
        Executa("DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = ?", "C01")
        Executa("INSERT INTO GRATIFICACAO (gtfCodEmpresa, gtfCodTabela, gtfDataVigencia, gtfDenominacao) VALUES (?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "Funções")
        ' G1's value of 200 and G2's value of 333.33 are the bases of the expected 220 and 366.66.
        Executa("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao) VALUES (?, ?, ?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "G1", "Chefia", 200.0)
        Executa("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao) VALUES (?, ?, ?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "G2", "Supervisão", 333.33)
        Try
            ' Menu clicks the fourth Reajustes item and returns the bonus raise form it opens.
            Dim f As PelmeRa.f76TabGratificacaoReajuste = Menu(Of PelmeRa.f76TabGratificacaoReajuste)(mdi.mnuReajOpc(3))
            ' Escolha is set before the click, so the timer picks GA in the list the button opens.
            Escolha = "GA"
            Clica(f.cmdPList(0))
            f.txCTabDest.Text = "GB"
            f.txNTabDest.Text = "Funções 2026"
            f.txDtVigTbDest.Text = "01/12/2026"
            ' ToString uses the current culture's decimal separator, so the text matches what the
            ' form parses in the same culture. A factor of 1.1 means a 10% raise.
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            Assert.Equal("Funções 2026", Valor("SELECT gtfDenominacao FROM GRATIFICACAO WHERE gtfCodEmpresa = ? AND gtfCodTabela = ? AND gtfDataVigencia = ?", "C01", "GB", #12/1/2026#))
            ' 200 × 1.1 = 220.
            Assert.Equal(220.0, CDbl(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlCodGratificacao = ?", "C01", "GB", "G1")))
            ' 333.33 × 1.1 = 366.663, stored as 366.66.
            Assert.Equal(366.66, CDbl(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlCodGratificacao = ?", "C01", "GB", "G2")))

            ' A factor of 2 would lift G1 to 400 if the raise went through.
            f.txPercent.Text = "2"
            ' Avisos is cleared so that the only notice counted is the overwrite question.
            Avisos.Clear()
            Clica(f.cmdReajusta)
            ' Exactly one message appears. It is the overwrite question, answered No by Abre.
            Assert.Single(Avisos)
            ' G1 stays at 220 rather than 400, so the No left GB as it was.
            Assert.Equal(220.0, CDbl(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlCodGratificacao = ?", "C01", "GB", "G1")))
        Finally
            ' Sai runs in Finally, so the timer is disposed even when an assert fails.
            Sai()
        End Try
    End Sub

    ' J26: reference table R1 (group GR) picked in the list, raised by 1,10 into R2 of 01/12/2026;
    ' Efetiva makes R2's date the group's active one.
    <Fact>
    Public Sub J26_TabelaReferencia_reajusta_e_efetiva()
        ' Every question is answered Yes, so the raise and Efetiva proceed.
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        ' All three reference tables are cleared for C01, so R2 from an earlier run does not exist
        ' when the raise starts.
        For Each sTab As String In {"CES_TABREF_HEADER", "CES_TABREF_VIGENCIA", "CES_TABREF_NIVEL"}
            Executa("DELETE FROM " & sTab & " WHERE CodEmpresa = ?", "C01")
        Next
        ' NroNiveisPorClasse is 2, which matches the two level rows seeded for class A.
        Executa("INSERT INTO CES_TABREF_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES (?, ?, ?, ?, ?)", "C01", "GR", "R1", "Referência", 2)
        ' R1's vigency is the active one, Ativa = 1. After Efetiva it is expected to be 0.
        Executa("INSERT INTO CES_TABREF_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, ?)", "C01", "GR", "R1", #1/1/2026#, 1)
        Executa("INSERT INTO CES_TABREF_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GR", "R1", #1/1/2026#, "A", 1, 1000.0)
        Executa("INSERT INTO CES_TABREF_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GR", "R1", #1/1/2026#, "A", 2, 1500.0)
        Try
            Dim f As PelmeRa.f76ReajTabReferencia = Menu(Of PelmeRa.f76ReajTabReferencia)(mdi.mnuReajOpc(2))
            Escolha = "GR"
            Clica(f.cmdPList(0))
            ' Picking the group fills the origin table and its vigency date from the seeded active
            ' vigency.
            Assert.Equal("R1", f.txTabela.Text)
            Assert.Equal("01/01/2026", f.txVigTab.Text)
            f.txCTabDest.Text = "R2"
            f.txNTabDest.Text = "Referência 2026"
            f.txDtVigTbDest.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' cmdEfetiva is enabled after the raise is written. The notices are joined into the
            ' failure message, so a refused raise shows what the screen reported.
            Assert.True(f.cmdEfetiva.Enabled, String.Join("|", Avisos))
            ' 1000 × 1.1 = 1100.
            Assert.Equal(1100.0, CDbl(Valor("SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa = ? AND CodTabela = ? AND NroNivel = ?", "C01", "R2", 1)))
            ' 1500 × 1.1 = 1650.
            Assert.Equal(1650.0, CDbl(Valor("SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa = ? AND CodTabela = ? AND NroNivel = ?", "C01", "R2", 2)))

            Clica(f.cmdEfetiva)
            ' After Efetiva, R2's vigency of 01/12/2026 is the active one.
            Assert.True(1 = CInt(Valor("SELECT Ativa FROM CES_TABREF_VIGENCIA WHERE CodEmpresa = ? AND CodTabela = ? AND DataVigencia = ?", "C01", "R2", #12/1/2026#)), String.Join("|", Avisos))
            ' R1's vigency is switched off, so only R2 stays active in the group.
            Assert.Equal(0, CInt(Valor("SELECT Ativa FROM CES_TABREF_VIGENCIA WHERE CodEmpresa = ? AND CodTabela = ?", "C01", "R1")))
        Finally
            Sai()
        End Try
    End Sub

    ' J26: the origin table R1 chosen as destination on its own date is refused and keeps its levels.
    <Fact>
    Public Sub J26_TabelaReferencia_recusa_a_origem_na_mesma_data()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        For Each sTab As String In {"CES_TABREF_HEADER", "CES_TABREF_VIGENCIA", "CES_TABREF_NIVEL"}
            Executa("DELETE FROM " & sTab & " WHERE CodEmpresa = ?", "C01")
        Next
        ' A single level per class is enough here, because only level 1's value is checked.
        Executa("INSERT INTO CES_TABREF_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES (?, ?, ?, ?, ?)", "C01", "GR", "R1", "Referência", 1)
        Executa("INSERT INTO CES_TABREF_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, ?)", "C01", "GR", "R1", #1/1/2026#, 1)
        Executa("INSERT INTO CES_TABREF_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GR", "R1", #1/1/2026#, "A", 1, 1000.0)
        Try
            Dim f As PelmeRa.f76ReajTabReferencia = Menu(Of PelmeRa.f76ReajTabReferencia)(mdi.mnuReajOpc(2))
            Escolha = "GR"
            Clica(f.cmdPList(0))
            ' The destination is given the origin's code and date, so writing it would overwrite
            ' R1 itself.
            f.txCTabDest.Text = "R1"
            f.txNTabDest.Text = "Referência"
            f.txDtVigTbDest.Text = "01/01/2026"
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' Level 1 still holds 1000, not the raised 1100, so the refused raise wrote nothing.
            ' The notices go into the failure message.
            Assert.True(1000.0 = CDbl(Valor("SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa = ? AND CodTabela = ? AND NroNivel = ?", "C01", "R1", 1)), String.Join("|", Avisos))
        Finally
            Sai()
        End Try
    End Sub

    ' People of company C01 with independent salaries (level 0): codes 770301.. earning the given values.
    Private Shared Sub Pessoas(ByVal ParamArray aSalarios() As Double)
        ' Both raise log tables are emptied for C01 before each test that seeds people, so counts
        ' and lookups see only this test's calculations.
        Executa("DELETE FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ?", "C01")
        Executa("DELETE FROM CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa = ?", "C01")
        ' REPLACE makes sure reason 02 of HSTSALAR exists. It is the reason the timer types into
        ' the history prompt, and it does not fail when the row is already there.
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES (?, ?, ?)", "HSTSALAR", "02", "Reajuste")
        ' The loop always covers five codes, 770301 to 770305. Leftover people from a test that
        ' seeded more are deleted, and salaries past the fifth are ignored.
        For i As Integer = 0 To 4
            Dim iCod As Integer = 770301 + i
            Executa("DELETE FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ?", iCod)
            ' Each string carries both the table and its key column, so one DELETE template serves
            ' all four tables.
            For Each sTab As String In {"MATRICULA_EXTERNA WHERE mteCodPessoa", "PESSOA_FIS_FUNC WHERE pffCodPessoa", "PESSOA_FUNC WHERE pfuCodPessoa", "PESSOA_PESS WHERE pesCodPessoa"}
                Executa("DELETE FROM " & sTab & " = ?", iCod)
            Next
            ' When fewer salaries are given than five, the remaining codes are only deleted, not
            ' inserted.
            If i > aSalarios.Length - 1 Then Continue For
            ' For i = 0, code 770301 gets registration "301" and the name "Pessoa 301", which the
            ' review grid test reads back.
            Executa("INSERT INTO MATRICULA_EXTERNA (mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteCandidato, mteUltSituacao) VALUES (?, ?, ?, ?, ?, ?, ?)", iCod, "C01", 1, CStr(301 + i), "Pessoa " & (301 + i), 0, "1")
            ' Level 0 marks an independent salary. Cargo CG is the one the salary table tests link
            ' to class A through CES_CLASSE_CARGO.
            Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffNivelSalarial, pffValorSalario, pffNroRegistro) VALUES (?, ?, ?, ?, ?)", iCod, "CG", 0, aSalarios(i), 301 + i)
            ' The contract starts on 01/01/2020, long before any raise date used here. Because of
            ' this, the proportional dissídio test gives the full raise to everyone it does not
            ' re-date.
            Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuTipoSalario) VALUES (?, ?, ?)", iCod, #1/1/2020#, "M")
            Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesMatrExterna, pesNroFilial, pesNomeExtenso, pesTipoPessoa) VALUES (?, ?, ?, ?, ?)", iCod, CStr(301 + i), 1, "Pessoa " & (301 + i), "1")
        Next
    End Sub

    Private Shared Function Salario(ByVal iCod As Integer) As Double
        ' This reads the person's current salary, the value that Efetiva is expected to replace.
        Return CDbl(Valor("SELECT pffValorSalario FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", iCod))
    End Function

    ' J24: a 10% raise for everyone, calculated into the log, then applied: new salaries, history
    ' entries of 01/12/2026 and the log cleared.
    <Fact>
    Public Sub J24_SalariosIndependentes_calcula_e_efetiva()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        ' 770301 earns 2000 and 770302 earns 3000.
        Pessoas(2000, 3000)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txCdIdent.Text = "RJ1"
            f.txDescr.Text = "Reajuste 2026"
            f.txeDataReajuste.Text = "01/12/2026"
            ' Option 0 applies the factor typed into txPercent. Option 1 instead uses a band
            ' table, as in the band test.
            f.optFormaReaj(0).Value = True
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' 2000 × 1.1 = 2200 is written to the log, not yet to the salary.
            Assert.Equal(2200.0, CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "RJ1", 770301)))
            ' 3000 × 1.1 = 3300.
            Assert.Equal(3300.0, CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "RJ1", 770302)))
            ' Variacao holds the percentage, 10, not the factor 1.1.
            Assert.Equal(10.0, CDbl(Valor("SELECT Variacao FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "RJ1", 770301)))
            Assert.Equal("Reajuste 2026", Valor("SELECT Descricao FROM CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa = ? AND CodIdentReaj = ?", "C01", "RJ1"))

            ' Efetiva copies the log values into the people's salaries.
            Clica(f.cmdEfetiva)
            Assert.True(2200.0 = Salario(770301), String.Join("|", Avisos))
            Assert.Equal(3300.0, Salario(770302))
            ' The history row is dated on the raise date typed in txeDataReajuste.
            Assert.Equal(2200.0, CDbl(Valor("SELECT ValorSalario FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ? AND DataAlteracao = ?", 770301, #12/1/2026#)))
            ' The log holds no rows for C01 after Efetiva.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ?", "C01")))
        Finally
            Sai()
        End Try
    End Sub

    ' J25: salary table T1 (group GS, class A: 1000 and 2000) picked in the list and raised by 1,10
    ' into T2 of 01/12/2026; the person on level 1 gets 1100 in the log (reviewed and printed), and
    ' Efetiva moves her to T2 level 1 with 1100 and makes T2 the group's active table.
    <Fact>
    Public Sub J25_TabelaSalarial_calcula_e_efetiva()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        ' One person earning 1000 is enough, because the level value replaces the salary.
        Pessoas(1000)
        ' The person is put on level 1 of class A in group GS. pffCodTabSalarial holds the group,
        ' as the later assert notes.
        Executa("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = 1, pffCodClasse = 'A', pffCodTabSalarial = 'GS' WHERE pffCodPessoa = ?", 770301)
        For Each sTab As String In {"CES_TABSAL_HEADER", "CES_TABSAL_VIGENCIA", "CES_TABSAL_NIVEL", "CES_CLASSE_CARGO"}
            Executa("DELETE FROM " & sTab & " WHERE CodEmpresa = ?", "C01")
        Next
        ' Class A of GS is linked to cargo CG, the cargo Pessoas gives everyone.
        Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES (?, ?, ?, ?)", "C01", "GS", "A", "CG")
        ' The group has two levels per class, which matches the two level rows below.
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "T1", "Tabela 2025", 2)
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, 1)
        Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, "A", 1, 1000.0)
        Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, "A", 2, 2000.0)
        Try
            Dim f As PelmeRa.f76ReajTabSalarial = Menu(Of PelmeRa.f76ReajTabSalarial)(mdi.mnuReajOpc(1))
            f.txCdIdent.Text = "TS1"
            f.txDescr.Text = "Tabela 2026"
            Escolha = "GS"
            ' cmdPlist(1) opens the group list. The timer picks GS, and the form then fills the
            ' origin table from the group's active vigency.
            Clica(f.cmdPlist(1))
            Assert.Equal("T1", f.txCodTabOrig.Text)
            f.txCodTabDest.Text = "T2"
            f.txNomeTabDest.Text = "Tabela 2026"
            f.txeVigTabDest.Text = "01/12/2026"
            f.optFormaReaj(0).Value = True
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' 2000 × 1.1 = 2200 on level 2 shows that the whole table was raised, not just the
            ' occupied level.
            Assert.True(2200.0 = CDbl(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa = ? AND CodTabela = ? AND NroNivel = ?", "C01", "T2", 2)), String.Join("|", Avisos))
            ' The person on level 1 gets 1000 × 1.1 = 1100 and stays on level 1.
            Assert.True(1100.0 = CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "TS1", 770301)), String.Join("|", Avisos))
            Assert.Equal(1, CInt(Valor("SELECT NivelAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "TS1", 770301)))

            Clica(f.cmdVisualiza)
            ' Single fails if the review form is not open, or is open more than once.
            Dim v As PelmeRa.f76ReajTabSalVisualiza = Application.OpenForms.OfType(Of PelmeRa.f76ReajTabSalVisualiza)().Single()
            ' Pagina returns the printed page's text. Its assertions check the expected report
            ' identifier and a selection formula that restricts the report to TS1.
            Botao(v.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcvsds", s)
            Assert.Contains("{CES_LOG_REAJUSTE.CodIdentReaj} ='TS1'", s)

            Clica(f.cmdEfetiva)
            ' After Efetiva, the person's salary is the level value from the log.
            Assert.True(1100.0 = Salario(770301), String.Join("|", Avisos))
            ' pffCodTabSalarial holds the person's activity group (the people are selected by it)
            Assert.Equal("GS", Valor("SELECT pffCodTabSalarial FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", 770301))
            ' The person's table vigency date becomes T2's date, 01/12/2026.
            Assert.Equal(#12/1/2026#, CDate(Valor("SELECT pffDtVigTabSal FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", 770301)))
            ' T2 becomes the active table of the group, and T1 is switched off.
            Assert.Equal(1, CInt(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = ? AND CodTabela = ?", "C01", "T2")))
            Assert.Equal(0, CInt(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = ? AND CodTabela = ?", "C01", "T1")))
            ' Efetiva empties the log for C01.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ?", "C01")))
        Finally
            Sai()
        End Try
    End Sub

    ' J25 with the cargos of company C09: the origin table's header is still read from the salary
    ' tables' company, so T1 shows its own base (hourly).
    <Fact>
    Public Sub J25_TabelaSalarial_base_da_origem_com_cargos_de_outra_empresa()
        ' The connection is opened before Abre, so the sharing row exists before the main window
        ' is opened.
        Conecta()
        ' C01 is set to use the cargos of C09. REPLACE keeps a rerun from failing on a duplicate
        ' key.
        Executa("REPLACE INTO CR_EMPRESA_COMPARTILHA (empCodEmpresa, ecpCargo) VALUES (?, ?)", "C01", "C09")
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        For Each sTab As String In {"CES_TABSAL_HEADER", "CES_TABSAL_VIGENCIA", "CES_TABSAL_NIVEL"}
            Executa("DELETE FROM " & sTab & " WHERE CodEmpresa = ?", "C01")
        Next
        ' BaseValor 1 is the value the screen shows as "Hora". No level rows are seeded, because
        ' only the header is read.
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, BaseValor, NroNiveisPorClasse) VALUES (?, ?, ?, ?, ?, ?)", "C01", "GS", "T1", "Tabela 2025", 1, 2)
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, 1)
        Try
            Dim f As PelmeRa.f76ReajTabSalarial = Menu(Of PelmeRa.f76ReajTabSalarial)(mdi.mnuReajOpc(1))
            Escolha = "GS"
            Clica(f.cmdPlist(1))
            Assert.Equal("T1", f.txCodTabOrig.Text)
            Assert.Equal("Hora", f.lblBase.Caption)
        Finally
            ' The sharing row is removed in Finally, so other tests see C01 with its own cargos
            ' even when an assert fails.
            Executa("DELETE FROM CR_EMPRESA_COMPARTILHA WHERE empCodEmpresa = ?", "C01")
            Sai()
        End Try
    End Sub

    Private Shared Function Celula(ByVal g As VBLibrary.VB6MSFlexGrid, ByVal iLin As Integer, ByVal iCol As Integer) As String
        ' Reading a cell moves the grid's current row and column, so callers must set Row again
        ' before simulating a click.
        g.Row = iLin
        g.Col = iCol
        Return g.Text
    End Function

    ' J24 review: the calculated raise listed in f76ReajIndepVisualiza; a person's new value edited
    ' and saved (value and % in the log), another person excluded, and the print's page.
    <Fact>
    Public Sub J24_Visualiza_ajusta_exclui_e_imprime()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(2000, 3000)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txCdIdent.Text = "RJ2"
            f.txDescr.Text = "Revisão"
            f.txeDataReajuste.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            Clica(f.cmdVisualiza)
            Dim v As PelmeRa.f76ReajIndepVisualiza = Application.OpenForms.OfType(Of PelmeRa.f76ReajIndepVisualiza)().Single()
            ' Row 0 is the header. Row 1 is the first person, with the registration in column 0,
            ' the name in column 1 and the new value in column 4.
            Assert.Equal("301", Celula(v.grDiss, 1, 0))
            Assert.Equal("Pessoa 301", Celula(v.grDiss, 1, 1))
            ' The expected text is formatted with #,##0.00 in the current culture, as the grid
            ' shows it.
            Assert.Equal((2200.0).ToString("#,##0.00"), Celula(v.grDiss, 1, 4))
            Assert.Equal("302", Celula(v.grDiss, 2, 0))

            ' Setting Row raises no click, so the handler is called by name through Chama. It
            ' loads the row into the edit fields.
            v.grDiss.Row = 1
            Chama(v, "grDiss_Click")
            Assert.Equal("301", v.txMatric.Text)
            ' 2500 is 25% over the base of 2000. Both the value and the variation are typed, and
            ' both are checked as saved.
            v.txValor.Text = (2500.0).ToString("#,##0.00")
            v.txVariacao.Text = (25.0).ToString("#,##0.00")
            Botao(v.CRTBAR1, "SALVA")
            Assert.Equal(2500.0, CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "RJ2", 770301)))
            Assert.Equal(25.0, CDbl(Valor("SELECT Variacao FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "RJ2", 770301)))
            ' The grid row is refreshed with the edited value after SALVA.
            Assert.Equal((2500.0).ToString("#,##0.00"), Celula(v.grDiss, 1, 4))

            v.grDiss.Row = 2
            ' The second row, person 770302, is loaded before EXCLUI, so only that person's log
            ' row is removed.
            Chama(v, "grDiss_Click")
            Botao(v.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "RJ2", 770302)))
            ' The excluded row's registration cell is blank after the deletion.
            Assert.Equal("", Celula(v.grDiss, 2, 0))

            Botao(v.CRTBAR1, "IMPRIME")
            Dim s As String = Pagina()
            Assert.Contains("rcvsds", s)
            Assert.Contains("{CES_LOG_REAJUSTE.CodIdentReaj} ='RJ2'", s)
            ' The printed page carries the identifier and the description joined by a hyphen.
            Assert.Contains("RJ2-Revisão", s)
        Finally
            Sai()
        End Try
    End Sub

    ' Rounding chosen in f76Arredondamento (J27's cmdOpcArredon): an interval below 2 is refused
    ' (message 486, the dialog stays); mode 5 with interval 50 lifts each raised value to the next
    ' multiple of 50.
    <Fact>
    Public Sub Arredondamento_intervalo_sobe_ao_multiplo_seguinte()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Executa("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "C01")
        Executa("DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = ?", "C01")
        Executa("INSERT INTO GRATIFICACAO (gtfCodEmpresa, gtfCodTabela, gtfDataVigencia, gtfDenominacao) VALUES (?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "Funções")
        Executa("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao) VALUES (?, ?, ?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "G1", "Chefia", 200.0)
        Executa("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao) VALUES (?, ?, ?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "G2", "Supervisão", 333.33)
        ' The flag is set inside the dialog's action, so the assert after ComModal can see whether
        ' the first OK kept the dialog open.
        Dim bAindaAberto As Boolean
        Try
            Dim f As PelmeRa.f76TabGratificacaoReajuste = Menu(Of PelmeRa.f76TabGratificacaoReajuste)(mdi.mnuReajOpc(3))
            ' ComModal is given the actions to run on f76Arredondamento and the click on
            ' cmdOpcArredon that shows it modally.
            ComModal(Of PelmeRa.f76Arredondamento)(Sub(a)
                                                       a.optArredon(5).Value = True
                                                       ' An interval of 1 is below the minimum of 2, so OK
                                                       ' is refused.
                                                       a.txVlrIntervalo.Text = "1"
                                                       Clica(a.cmdOK)
                                                       bAindaAberto = a.Visible
                                                       ' The second OK, with an interval of 50, is
                                                       ' accepted.
                                                       a.txVlrIntervalo.Text = "50"
                                                       Clica(a.cmdOK)
                                                   End Sub, Sub() Clica(f.cmdOpcArredon))
            Assert.True(bAindaAberto)
            ' The refusal is the only notice raised.
            Assert.Equal(1, Avisos.Count)
            ' The chosen mode is kept in the shared CR77Lib.I_ModoArredonda, so it outlives the
            ' dialog. It is reset in Finally, so later tests get mode 0.
            Assert.Equal(CShort(5), CShort(CR77Lib.I_ModoArredonda))
            Escolha = "GA"
            Clica(f.cmdPList(0))
            f.txCTabDest.Text = "GC"
            f.txNTabDest.Text = "Funções arredondadas"
            f.txDtVigTbDest.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' 200 × 1.1 = 220, lifted to the next multiple of 50, which is 250.
            Assert.Equal(250.0, CDbl(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlCodGratificacao = ?", "C01", "GC", "G1")))
            ' 333.33 × 1.1 = 366.663, lifted to 400.
            Assert.Equal(400.0, CDbl(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlCodGratificacao = ?", "C01", "GC", "G2")))
        Finally
            CR77Lib.I_ModoArredonda = 0
            Sai()
        End Try
    End Sub

    ' J24 discard: the calculation picked in the list is discarded alone; Command1 then discards
    ' every Salários Independentes calculation (type 1) and leaves the table raises (type 2).
    <Fact>
    Public Sub J24_descarta_um_calculo_e_depois_todos()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(2000)
        ' This type 2 header has no log rows. It must survive Command1, which discards only type 1
        ' calculations.
        Executa("INSERT INTO CES_LOG_REAJUSTE_HEADER (CodEmpresa, CodIdentReaj, Descricao, TipoReajuste) VALUES (?, ?, ?, ?)", "C01", "TS9", "Tabela", 2)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txeDataReajuste.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            ' Two calculations with the same date and factor are written, so the single discard
            ' can be told apart from the discard of all.
            For Each sIdent As String In {"RJ3", "RJ4"}
                f.txCdIdent.Text = sIdent
                f.txDescr.Text = "Cálculo " & sIdent
                Clica(f.cmdReajusta)
            Next
            Escolha = "RJ3"
            ' cmdPlist(4) lists the saved calculations. Picking RJ3 loads its description and
            ' enables cmdExcluiReajSelec.
            Clica(f.cmdPlist(4))
            Assert.True("Cálculo RJ3" = f.txDescr.Text, String.Join("|", Avisos))
            Assert.True(f.cmdExcluiReajSelec.Enabled)
            Clica(f.cmdExcluiReajSelec)
            ' Both RJ3's log rows and its header are gone.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ?", "C01", "RJ3")))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa = ? AND CodIdentReaj = ?", "C01", "RJ3")))
            ' RJ4's log row is still there.
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ?", "C01", "RJ4")))

            Clica(f.Command1)
            ' No log rows remain for C01.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ?", "C01")))
            ' The only header left is the type 2 TS9.
            Assert.Equal("TS9", Valor("SELECT CodIdentReaj FROM CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa = ?", "C01"))
        Finally
            Sai()
        End Try
    End Sub

    ' J24 dissídio: the base is the salary of the previous dissídio (history, motive 05 on
    ' 01/12/2025); a person without that entry is raised from the current salary.
    <Fact>
    Public Sub J24_Dissidio_parte_do_salario_do_dissidio_anterior()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(2000, 3000)
        ' 770301 has a motive 05 history entry on 01/12/2025 with 1800. 770302 has no such entry.
        Executa("INSERT INTO RGL_HISTORICO_SALARIAL (CodPessoa, DataAlteracao, CodMotivo, ValorSalario) VALUES (?, ?, ?, ?)", 770301, #12/1/2025#, "05", 1800.0)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txCdIdent.Text = "DS1"
            f.txDescr.Text = "Dissídio 2026"
            f.txeDataReajuste.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            f.chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            ' The first history option is selected by default once dissídio is checked.
            Assert.True(f.opHistR615(0).Value)
            f.txHistDissidio.Text = "05"
            f.txeDtDissidio.Text = "01/12/2025"
            Clica(f.cmdReajusta)
            ' 1800 × 1.1 = 1980 is taken from the previous dissídio's salary, even though it is
            ' below the current 2000.
            Assert.True(1980.0 = CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "DS1", 770301)), String.Join("|", Avisos))
            ' ValorAnterior still records the current salary of 2000, not the dissídio base.
            Assert.Equal(2000.0, CDbl(Valor("SELECT ValorAnterior FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "DS1", 770301)))
            ' Without the history entry, 3000 × 1.1 = 3300 comes from the current salary.
            Assert.Equal(3300.0, CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "DS1", 770302)))
        Finally
            Sai()
        End Try
    End Sub

    ' J24 by bands: the company's band table FX picked in f76SelecaoTabFaixa (up to 2500: 10%,
    ' above: 5%) raises 2000 to 2200 and 3000 to 3150.
    <Fact>
    Public Sub J24_Faixas_percentual_pela_faixa_do_salario()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(2000, 3000)
        Executa("DELETE FROM TABELA_HEADER WHERE tabCodEmpresa = ?", "C01")
        Executa("DELETE FROM TABELA_FAIXA WHERE tbfCodEmpresa = ?", "C01")
        Executa("INSERT INTO TABELA_HEADER (tabCodEmpresa, tabCodTabela, tabDenominacao) VALUES (?, ?, ?)", "C01", "FX", "Faixas 2026")
        ' The first band runs up to 2500 at 10%, and the second up to 99999 at 5%. Both are valid
        ' through 2026, which covers the raise date of 01/12/2026.
        Executa("INSERT INTO TABELA_FAIXA (tbfCodEmpresa, tbfCodTabela, tbfDtInicVigencia, tbfDtFimVigencia, tbfValorFaixa, tbfPercentual) VALUES (?, ?, ?, ?, ?, ?)", "C01", "FX", #1/1/2026#, #12/31/2026#, 2500.0, 10.0)
        Executa("INSERT INTO TABELA_FAIXA (tbfCodEmpresa, tbfCodTabela, tbfDtInicVigencia, tbfDtFimVigencia, tbfValorFaixa, tbfPercentual) VALUES (?, ?, ?, ?, ?, ?)", "C01", "FX", #1/1/2026#, #12/31/2026#, 99999.0, 5.0)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txCdIdent.Text = "FX1"
            f.txDescr.Text = "Por faixas"
            f.txeDataReajuste.Text = "01/12/2026"
            ' Option 1 takes the percentages from a band table instead of txPercent. No factor is
            ' typed here.
            f.optFormaReaj(1).Value = True
            ComModal(Of PelmeRa.f76SelecaoTabFaixa)(Sub(fx)
                                                        fx.optModo(1).Value = True
                                                        ' FX is picked in the first list. The second list is
                                                        ' then confirmed with nothing typed.
                                                        Escolha = "FX"
                                                        Clica(fx.cmdPList(0))
                                                        Escolha = ""
                                                        Clica(fx.cmdPList(1))
                                                        Clica(fx.cmdContinua)
                                                    End Sub, Sub() Clica(f.cmdTabFx))
            ' The chosen table code is kept in the shared CR77Lib.I_sCodTbFaixas. It is cleared in
            ' Finally so it cannot leak into later tests.
            Assert.True("FX" = CR77Lib.I_sCodTbFaixas, String.Join("|", Avisos))
            Clica(f.cmdReajusta)
            ' 2000 is within the 2500 band, so 10% gives 2200.
            Assert.True(2200.0 = CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "FX1", 770301)), String.Join("|", Avisos))
            ' 3000 is above 2500, so 5% gives 3150.
            Assert.Equal(3150.0, CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "FX1", 770302)))
        Finally
            CR77Lib.I_sCodTbFaixas = ""
            Sai()
        End Try
    End Sub

    ' J27 Efetiva: the person linked to GA/01/01/2026 moves to the raised table GB/01/12/2026 and
    ' gets a bonus history entry with the new value and its variation.
    <Fact>
    Public Sub J27_Efetiva_move_as_pessoas_para_a_nova_tabela()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(2000)
        Executa("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "C01")
        Executa("DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = ?", "C01")
        ' The person's bonus links and bonus history are cleared, so the lookups below find only
        ' rows written by Efetiva.
        Executa("DELETE FROM GRATIF_PESSOA WHERE gpsCodPessoa = ?", 770301)
        Executa("DELETE FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = ?", 770301)
        Executa("INSERT INTO GRATIFICACAO (gtfCodEmpresa, gtfCodTabela, gtfDataVigencia, gtfDenominacao) VALUES (?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "Funções")
        Executa("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao) VALUES (?, ?, ?, ?, ?, ?)", "C01", "GA", #1/1/2026#, "G1", "Chefia", 200.0)
        ' The person is linked to G1 of GA on 01/01/2026, the table that is raised below.
        Executa("INSERT INTO GRATIF_PESSOA (gpsCodPessoa, gpsCodTabela, gpsDataVigencia, gpsCodGratificacao, gpsCodRubrica) VALUES (?, ?, ?, ?, ?)", 770301, "GA", #1/1/2026#, "G1", 10)
        Try
            Dim f As PelmeRa.f76TabGratificacaoReajuste = Menu(Of PelmeRa.f76TabGratificacaoReajuste)(mdi.mnuReajOpc(3))
            Escolha = "GA"
            Clica(f.cmdPList(0))
            f.txCTabDest.Text = "GB"
            f.txNTabDest.Text = "Funções 2026"
            f.txDtVigTbDest.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' Efetiva runs right after the raise, on the GB that the raise has just written.
            Clica(f.cmdEfetiva)
            Assert.True("GB" = Valor("SELECT gpsCodTabela FROM GRATIF_PESSOA WHERE gpsCodPessoa = ?", 770301), String.Join("|", Avisos))
            Assert.Equal(#12/1/2026#, CDate(Valor("SELECT gpsDataVigencia FROM GRATIF_PESSOA WHERE gpsCodPessoa = ?", 770301)))
            ' The new bonus value is 200 × 1.1 = 220.
            Assert.Equal(220.0, CDbl(Valor("SELECT ValorGratificacao FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = ? AND CodTabela = ?", 770301, "GB")))
            ' The variation is recorded as the percentage, 10.
            Assert.Equal(10.0, CDbl(Valor("SELECT VariacaoPercentual FROM RGL_HISTORICO_GRATIFICACAO WHERE CodPessoa = ? AND CodTabela = ?", 770301, "GB")))
        Finally
            Sai()
        End Try
    End Sub

    ' J24 proportional dissídio: the raise is prorated by the avos since admission (01/06/2026 to
    ' 01/12/2026: 7 of 12, 2000 + 200 / 12 * 7 cut to cents); one admitted long before gets it all.
    <Fact>
    Public Sub J24_Dissidio_proporcional_pelos_avos()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(2000, 3000)
        ' Only 770301 is re-dated, to an admission of 01/06/2026. 770302 keeps the 2020 contract
        ' from Pessoas.
        Executa("UPDATE PESSOA_FUNC SET pfuDtInicioContrato = ? WHERE pfuCodPessoa = ?", #6/1/2026#, 770301)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txCdIdent.Text = "DP1"
            f.txDescr.Text = "Dissídio proporcional"
            f.txeDataReajuste.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            f.chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            ' No motive 05 entries are seeded here, so both bases are the current salaries.
            f.txHistDissidio.Text = "05"
            f.txeDtDissidio.Text = "01/12/2025"
            f.chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            Clica(f.cmdReajusta)
            ' The raise is 200, and 200 / 12 × 7 = 116.666…. Cutting gives 2116.66, where rounding
            ' would give 2116.67.
            Assert.True(2116.66 = CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "DP1", 770301)), String.Join("|", Avisos))
            ' 770302 was admitted long before the dissídio date, so it gets the full 3000 × 1.1.
            Assert.Equal(3300.0, CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "DP1", 770302)))
        Finally
            Sai()
        End Try
    End Sub

    ' J25 dissídio: T1 (1000/2000) raised by 1,10 into T2, the people read on the current table
    ' TA picked in the list; level 1 gets 1100, level 3 (not in T1) keeps TA's 2000 on a level
    ' added to T2. Command1 then discards every table raise of the company and leaves the
    ' Salários Independentes ones (type 1).
    <Fact>
    Public Sub J25_TabelaSalarial_dissidio_e_descarta_todos()
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.Yes)
        Pessoas(1000, 1500)
        Executa("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = 1, pffCodClasse = 'A', pffCodTabSalarial = 'GS' WHERE pffCodPessoa = ?", 770301)
        ' 770302 sits on level 3, which T1 does not have because T1 holds only two levels.
        Executa("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = 3, pffCodClasse = 'A', pffCodTabSalarial = 'GS' WHERE pffCodPessoa = ?", 770302)
        For Each sTab As String In {"CES_TABSAL_HEADER", "CES_TABSAL_VIGENCIA", "CES_TABSAL_NIVEL", "CES_CLASSE_CARGO"}
            Executa("DELETE FROM " & sTab & " WHERE CodEmpresa = ?", "C01")
        Next
        Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES (?, ?, ?, ?)", "C01", "GS", "A", "CG")
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "T1", "Tabela 2025", 2)
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, 1)
        Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, "A", 1, 1000.0)
        Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GS", "T1", #1/1/2026#, "A", 2, 2000.0)
        ' TA holds three levels, valued 500 × (i + 1): 1000, 1500 and 2000. It is inactive, dated
        ' 01/01/2025.
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "TA", "Tabela atual", 3)
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, ?)", "C01", "GS", "TA", #1/1/2025#, 0)
        For i As Integer = 1 To 3
            Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES (?, ?, ?, ?, ?, ?, ?)", "C01", "GS", "TA", #1/1/2025#, "A", i, 500.0 * (i + 1))
        Next
        ' This type 1 header must survive Command1, which here discards only the table raises.
        Executa("INSERT INTO CES_LOG_REAJUSTE_HEADER (CodEmpresa, CodIdentReaj, Descricao, TipoReajuste) VALUES (?, ?, ?, ?)", "C01", "RI9", "Independente", 1)
        Try
            Dim f As PelmeRa.f76ReajTabSalarial = Menu(Of PelmeRa.f76ReajTabSalarial)(mdi.mnuReajOpc(1))
            f.txCdIdent.Text = "TD1"
            f.txDescr.Text = "Dissídio tabela"
            f.chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            Escolha = "GS"
            Clica(f.cmdPlist(1))
            f.txCodTabDest.Text = "T2"
            f.txNomeTabDest.Text = "Tabela 2026"
            f.txeVigTabDest.Text = "01/12/2026"
            Escolha = "TA"
            ' cmdPlist(3) picks the current table, TA, on which the people's levels are read.
            Clica(f.cmdPlist(3))
            Assert.True("TA" = f.txCodTabAtual.Text, String.Join("|", Avisos))
            f.optFormaReaj(0).Value = True
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' T1's level 2 becomes 2000 × 1.1 = 2200 in T2.
            Assert.True(2200.0 = CDbl(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa = ? AND CodTabela = ? AND NroNivel = ?", "C01", "T2", 2)), String.Join("|", Avisos))
            ' The person on level 1 gets T1's 1000 × 1.1 = 1100 and stays on level 1.
            Assert.True(1100.0 = CDbl(Valor("SELECT ValorAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "TD1", 770301)), String.Join("|", Avisos))
            Assert.Equal(1, CInt(Valor("SELECT NivelAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ?", "C01", "TD1", 770301)))
            ' The level number given to 770302 is not fixed by the test. It is found through the
            ' log row holding 2000, TA's level 3 value.
            Dim iNivel As Integer = CInt(Valor("SELECT NivelAtual FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ? AND CodIdentReaj = ? AND CodPessoa = ? AND ValorAtual = ?", "C01", "TD1", 770302, 2000.0))
            ' That level exists in T2 with the unraised value of 2000.
            Assert.Equal(2000.0, CDbl(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa = ? AND CodTabela = ? AND NroNivel = ?", "C01", "T2", iNivel)))

            Clica(f.Command1)
            ' Command1 removes every log row of C01.
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM CES_LOG_REAJUSTE WHERE CodEmpresa = ?", "C01")))
            ' Only the type 1 header RI9 is left.
            Assert.Equal("RI9", Valor("SELECT CodIdentReaj FROM CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa = ?", "C01"))
        Finally
            Sai()
        End Try
    End Sub

    ' The raise's confirmation (message 12) asks about the operation, not about
    ' deleting a record.
    <Fact>
    Public Sub Confirmacao_do_reajuste_nao_fala_de_exclusao()
        ' The confirmation is answered No, so the raise stops after the question.
        Dim mdi As PelmeRa.MDICSB = Abre(MsgBoxResult.No)
        Try
            Dim f As PelmeRa.f76ReajIndependente = Menu(Of PelmeRa.f76ReajIndependente)(mdi.mnuReajOpc(0))
            f.txCdIdent.Text = "RJ9"
            f.txDescr.Text = "Reajuste 2026"
            f.txeDataReajuste.Text = "01/12/2026"
            f.txPercent.Text = (1.1).ToString()
            Clica(f.cmdReajusta)
            ' The comparison is exact, so the question must be the only notice and must match this
            ' text.
            Assert.Equal({"Confirma a operação?"}, Avisos.ToArray())
        Finally
            Sai()
        End Try
    End Sub

    ' Mode 5 with interval 2 lifts 70001 to 70002, a quotient past the range of a Short.
    <Fact>
    Public Sub Arredondamento_intervalo_com_valor_alto()
        ' 70001 / 2 = 35000.5, lifted to 35001, which is above a Short's maximum of 32767. 35001 ×
        ' 2 = 70002.
        Assert.Equal(70002.0, C_CES.C_fArredonda(70001, 5, 2))
    End Sub

End Class
