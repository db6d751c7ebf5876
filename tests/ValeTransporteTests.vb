' Vale Transporte (J28-J33): the screens opened from the main window's Vale Transporte menu, on
' company D01.
Public Class ValeTransporteTests

    ''' <summary>
    ''' Drives the Vale Transporte screens through the main window's mnuVTOpc items (0 lines, 2
    ''' lines per person, 4 map, 5 purchase, 6 apuração, 7 distribution). Each test seeds rows with
    ''' Executa, works the forms' controls, then checks the results in the database through Valor
    ''' and fConsulta, and in the report text that Pagina returns. The seed helpers stack: Pessoa
    ''' calls Prestador, and DuasLinhas calls Pessoa. Each helper starts by deleting, so a test does
    ''' not depend on rows an earlier test left. EMP scopes every seed and query to company D01.
    ''' </summary>
    Private Const EMP As String = "D01"

    ''' <summary>
    ''' Rows tied to a line are removed before LINHA itself, and LINHA before the provider. LIKE
    ''' 'D%' limits the line cleanup to the D-prefixed codes these tests use, while stock, history,
    ''' providers and branches are cleared for D01 as a whole. Afterwards the company has provider
    ''' DP1 ("Viação D"), branch 1 ("Filial Um"), and no D lines, prices, stock or purchase history.
    ''' </summary>
    Private Shared Sub Prestador()
        Executa("DELETE FROM LINHA_INDIV_DATA WHERE lidCodLinha LIKE 'D%'")
        Executa("DELETE FROM LINHA_PRECO WHERE lprCodLinha LIKE 'D%'")
        Executa("DELETE FROM ESTQ_VALE_TRANSP WHERE evlCodEmpresa = ?", EMP)
        Executa("DELETE FROM HIST_AQS_VL_TRANSP WHERE havCodEmpresa = ?", EMP)
        Executa("DELETE FROM LINHA WHERE linCodLinha LIKE 'D%'")
        Executa("DELETE FROM PRESTADOR_BENEFICIO WHERE prsCodEmpresa = ?", EMP)
        Executa("INSERT INTO PRESTADOR_BENEFICIO (prsCodEmpresa, prsCodPrestador, prsHabilitado, prsRazaoSocial) VALUES (?, ?, 0, ?)", EMP, "DP1", "Viação D")
        Executa("DELETE FROM FILIAL WHERE filCodEmpresa = ?", EMP)
        Executa("INSERT INTO FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) VALUES (?, 1, ?, 0)", EMP, "Filial Um")
    End Sub

    ''' <summary>
    ''' Selects the grid row whose column 0 equals sCodigo and calls grCot_Click by name, so the
    ''' screen takes that line as its current one. Row 0 is skipped, since every assertion in this
    ''' file reads data from row 1 on. A code that is not listed fails the test with the given
    ''' message instead of leaving an earlier selection in place.
    ''' </summary>
    Private Shared Sub Linha(ByVal f As PelmeRa.f76VTLinhasTransp, ByVal sCodigo As String)
        For i As Integer = 1 To f.grCot.Rows - 1
            If f.grCot.TextMatrix(i, 0) = sCodigo Then
                f.grCot.Row = i
                f.grCot.Col = 0
                Chama(f, "grCot_Click")
                Exit Sub
            End If
        Next
        Assert.True(False, "line " & sCodigo & " not listed")
    End Sub

    ''' <summary>
    ''' Covers the whole life of line D10: added through the edit dialog, renamed and retyped, its
    ''' deletion refused while a price exists, printed by provider, then deleted once the price is
    ''' gone.
    ''' </summary>
    <Fact>
    Public Sub J28_Linhas_Inclui_Edita_Exclui_e_Imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Prestador()
            Dim f = Menu(Of PelmeRa.f76VTLinhasTransp)(mdi.mnuVTOpc(0))
            ' The edit dialog is filled by the first lambda once the second, the INCLUI toolbar
            ' button, has opened it; cmdOk confirms the new line.
            ComModal(Of PelmeRa.f76VTLinhaEdita)(Sub(d)
                                                     d.txCodLinha.Text = "D10"
                                                     d.txDenominacao.Text = "Centro"
                                                     d.txCodPrestador.Text = "DP1"
                                                     d.cbTipoPassagem.ListIndex = 0
                                                     Clica(d.cmdOk)
                                                 End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            Assert.Equal("Centro", Valor("SELECT linDenominacao FROM LINHA WHERE linCodLinha = ?", "D10"))
            ' D10 is the only D line, so it sits in row 1, and column 4 shows the provider's name
            ' looked up from the code DP1, not the code typed.
            Assert.Equal("Viação D", f.grCot.TextMatrix(1, 4))
            Linha(f, "D10")
            ' EDITA opens the same dialog loaded with the selected line, which is why the old name
            ' is checked before it is overwritten.
            ComModal(Of PelmeRa.f76VTLinhaEdita)(Sub(d)
                                                     Assert.Equal("Centro", d.txDenominacao.Text)
                                                     d.txDenominacao.Text = "Centro-Bairro"
                                                     d.cbTipoPassagem.ListIndex = 2
                                                     Clica(d.cmdOk)
                                                 End Sub, Sub() Botao(f.CRTBAR1, "EDITA"))
            Assert.Equal("Centro-Bairro", Valor("SELECT linDenominacao FROM LINHA WHERE linCodLinha = ?", "D10"))
            ' ListIndex 2 is stored as linTipoPassagem "3" and shown as "Facial" in column 5; line
            ' D40 in the apuração test uses the same code.
            Assert.Equal("3", CStr(Valor("SELECT linTipoPassagem FROM LINHA WHERE linCodLinha = ?", "D10")))
            Assert.Equal("Facial", f.grCot.TextMatrix(1, 5))

            ' A line with a price is kept; without it, it goes.
            Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '1')", "D10", New Date(2026, 1, 1), 4.5)
            ' Clearing Avisos first lets NotEmpty below prove that the warning came from this
            ' EXCLUI and not from an earlier step.
            Avisos.Clear()
            Linha(f, "D10")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.NotEmpty(Avisos)
            ' The count staying at 1 shows that the refused deletion removed nothing.
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM LINHA WHERE linCodLinha = ?", "D10")))

            ' Printed while the line is listed.
            Botao(f.CRTBAR1, "IMPRIME")
            ' IMPRIME opens a separate filter form, which is found among the open forms; Single
            ' fails the test if none or more than one is open.
            Dim imp As PelmeRa.f76VTLinhasImp = Application.OpenForms.OfType(Of PelmeRa.f76VTLinhasImp)().Single()
            imp.txPrestI.Text = "DP1"
            Botao(imp.CRTBAR1, "IMPRIME")
            Dim pag As String = Pagina()
            Assert.Contains("rbLinh", pag)
            ' Only the start field txPrestI is filled, yet both bounds of the provider range in
            ' the selection formula come out as DP1, and the formula also restricts the report to
            ' company D01.
            Assert.Contains("{PRESTADOR_BENEFICIO.PRSCODEMPRESA} = 'D01' AND {LINHA.linCodPrestador} >='DP1' AND {LINHA.linCodPrestador} <='DP1'", pag)
            Assert.Contains("NomEmpr= 'Empresa VT'", pag)

            ' With the price row gone, the same EXCLUI goes through, and the count drops to 0.
            Executa("DELETE FROM LINHA_PRECO WHERE lprCodLinha = ?", "D10")
            Linha(f, "D10")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM LINHA WHERE linCodLinha = ?", "D10")))
        Finally
            ' Fecha sits in Finally so the forms are closed even when an assertion fails; the next
            ' test shares the same program globals.
            Fecha()
        End Try
    End Sub
    ' Person 990401 of D01 rides line D30 (fare 4,50 from 01/11/2026) twice a day.
    Private Shared Sub Pessoa()
        ' Starts from Prestador, so calling Pessoa alone resets the provider, the branch and all D
        ' lines before D30 is added. D30 gets two prices. Only the one from 01/11/2026 carries
        ' lprReserva '1', and that is the fare the map and apuração use: for example, 44 vouchers
        ' × 4.50 = 198.
        Prestador()
        Executa("INSERT INTO LINHA (linCodLinha, linDenominacao, linCodPrestador, linTipoPassagem, linHabilitado) VALUES (?, ?, ?, '1', 0)", "D30", "Circular", "DP1")
        Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '0')", "D30", New Date(2026, 1, 1), 4.0)
        Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '1')", "D30", New Date(2026, 11, 1), 4.5)
        Executa("INSERT INTO LINHA_INDIV_DATA (lidCodPessoa, lidCodLinha, lidNroPassagDia) VALUES (?, ?, 2)", 990401, "D30")
        ' Each entry is a table name plus its person column, joined into "DELETE FROM table WHERE
        ' column = ?" with 990401 as the parameter. This clears the person's rows in all five
        ' tables before they are rebuilt. VALE_TRANSP_INDIV is one of them, so vouchers from an
        ' earlier run never reach the assertions.
        For Each t As String In {"MATRICULA_EXTERNA WHERE mteCodPessoa", "PESSOA_FIS_FUNC WHERE pffCodPessoa", "PESSOA_FUNC WHERE pfuCodPessoa", "PESSOA_PESS WHERE pesCodPessoa", "VALE_TRANSP_INDIV WHERE vtiCodPessoa"}
            Executa("DELETE FROM " & t & " = ?", 990401)
        Next
        ' Matrícula 401 is at branch 1 with mteCandidato 0, which the distribution report filters
        ' on. Its group DA is the same one given to person type DT below. The J29 tests find the
        ' person by typing 401.
        Executa("INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteCandidato, mteUltSituacao, mteCodAgrupMatr) VALUES (?, ?, 1, 401, ?, 0, '1', 'DA')", EMP, 990401, "Dora Vale")
        ' Schedule 1 set here is what the calendar tests tie to schedule group DG through
        ' RGL_HORARIO.
        Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario) VALUES (?, 1)", 990401)
        Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato) VALUES (?, ?)", 990401, New Date(2020, 1, 1))
        Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa) VALUES (?, ?, 'DT')", 990401, "Dora Vale")
        ' Type DT is rebuilt with tppPesFisCadastro '0'; the calendar tests set it to '1' before
        ' running the map.
        Executa("DELETE FROM TIPO_PESSOA WHERE tppCodTipoPessoa = 'DT'")
        Executa("INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr, tppPesFisCadastro) VALUES ('DT', 'Terceiro', 'DA', '0')")
    End Sub

    ''' <summary>
    ''' Criterion 1 takes the day count typed in txNroDias. D30 yields 2 passages × 22 days = 44
    ''' vouchers, and 44 × 4.50, the active fare, gives the 198 value.
    ''' </summary>
    <Fact>
    Public Sub J30_Mapa_calcula_vales_por_pessoa_e_linha_e_imprime()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            Pessoa()
            Dim f = Mapa(mdi, 1)
            f.txNroDias.Text = "22"
            Botao(f.CRTBAR1, "IMPRIME")
            SemAvisos()
            Assert.Equal(44.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ? AND vtiCodLinha = ?", EMP, 990401, "D30")))
            Assert.Equal(198.0, CDbl(Valor("SELECT vtiValorVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ?", EMP, 990401)))
            Dim pag As String = Pagina()
            Assert.Contains("rbutv", pag)
            Assert.Contains("{VALE_TRANSP_INDIV.VTICODEMPRESA} = 'D01'", pag)
            ' Besides the company filter, the report receives the period's end as Periodo2,
            ' written dd/mm/yyyy.
            Assert.Contains("Periodo2= '31/12/2026'", pag)
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' A purchase of 40 on a stock of 100 leaves 140. The history row keeps the stock before the
    ''' purchase (100), the quantity bought (40) and the date typed.
    ''' </summary>
    <Fact>
    Public Sub J31_Aquisicao_soma_estoque_e_grava_historico()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            Pessoa()
            Executa("INSERT INTO ESTQ_VALE_TRANSP (evlCodEmpresa, evlCodLinha, evlNroFilial, evlEstoque) VALUES (?, ?, 1, 100)", EMP, "D30")
            Dim f = Menu(Of PelmeRa.f76VTAquisicaoVale)(mdi.mnuVTOpc(5))
            Dim i As Integer = 1
            ' Walks the rows from 1 until column 0 reads D30, the only line that Pessoa creates.
            Do While f.grCot.TextMatrix(i, 0) <> "D30"
                i += 1
            Loop
            f.grCot.Row = i
            f.grCot.Col = 0
            Chama(f, "grCot_Click")
            ' For D30 the purchase field is labelled as a quantity, so IndValor = 40 below means
            ' 40 vouchers, not an amount of money.
            Assert.Equal("Aquisição (Qtde)", f.Label7.Caption)
            f.txNroFilial.Text = "1"
            f.IndData.Text = "10/12/2026"
            f.IndValor.Text = "40"
            Clica(f.cmdConfirma)
            SemAvisos()
            ' 140 = 100 seeded for branch 1 + 40 bought; the WHERE pins branch 1, the branch typed
            ' in txNroFilial.
            Assert.Equal(140.0, CDbl(Valor("SELECT evlEstoque FROM ESTQ_VALE_TRANSP WHERE evlCodEmpresa = ? AND evlCodLinha = ? AND evlNroFilial = 1", EMP, "D30")))
            Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT havEstqAnt, havAquisicao, havDtAquisicao FROM HIST_AQS_VL_TRANSP WHERE havCodEmpresa = ? AND havCodLinha = ?", EMP, "D30")
            ' The fields come back in SELECT order: previous stock, amount acquired, then date.
            Assert.Equal(100.0, CDbl(rs.Fields(0).Value))
            Assert.Equal(40.0, CDbl(rs.Fields(1).Value))
            Assert.Equal(New Date(2026, 12, 10), CDate(rs.Fields(2).Value))
            rs.Close()

            ' The history of the line at branch 1: listed, one more entry, printed.
            Chama(f, "grCot_Click")
            Clica(f.cmdHistAqs)
            Dim h As PelmeRa.f76VTAquisicaoHistorico = Application.OpenForms.OfType(Of PelmeRa.f76VTAquisicaoHistorico)().Single()
            ' The branch is chosen through the pick list: typing 1 in its search box and pressing
            ' OK loads D30's history at branch 1. Its first row is the 10/12/2026 purchase made
            ' above.
            ComModal(Of CRPLst80.fPickList)(Sub(l)
                                                l.txLocaliza.Text = "1"
                                                Clica(l.cmdOK)
                                            End Sub, Sub() Clica(h.cmdPlist))
            Assert.Equal("10/12/2026", h.grCot.TextMatrix(1, 0))
            ' A second entry dated 11/12/2026 is added. It then shows in row 1, above the 10/12
            ' entry, so the history grid lists the newest date first.
            ComModal(Of PelmeRa.f76VTAquisicaoHistEdita)(Sub(d)
                                                             d.IndData.Text = "11/12/2026"
                                                             d.IndValor.Text = "140"
                                                             d.IndAqs.Text = "10"
                                                             Botao(d.CRTBAR1, "SALVA")
                                                         End Sub, Sub() Botao(h.CRTBAR1, "INCLUI"))
            Assert.Equal(10.0, CDbl(Valor("SELECT havAquisicao FROM HIST_AQS_VL_TRANSP WHERE havCodEmpresa = ? AND havCodLinha = ? AND havDtAquisicao = ?", EMP, "D30", New Date(2026, 12, 11))))
            Assert.Equal("11/12/2026", h.grCot.TextMatrix(1, 0))
            Botao(h.CRTBAR1, "IMPRIME")
            Dim hi As PelmeRa.f76VTAquisicaoHistImp = Application.OpenForms.OfType(Of PelmeRa.f76VTAquisicaoHistImp)().Single()
            ' optOpc(1) prints only the current line, as the D30 term in the selection formula
            ' shows.
            hi.optOpc(1).Value = True
            Botao(hi.CRTBAR1, "IMPRIME")
            Dim pag As String = Pagina()
            Assert.Contains("rbhsav", pag)
            Assert.Contains("{HIST_AQS_VL_TRANSP.havCodLinha} = 'D30'", pag)
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub
    ''' <summary>
    ''' With ckAtualizEstq ticked, stock is debited per line. D30 loses its 44 vouchers (100 - 44 =
    ''' 56). D40, a face-value line, loses the money value instead: 2 × 22 × 4.50 = 198, so 1000 -
    ''' 198 = 802.
    ''' </summary>
    <Fact>
    Public Sub J32_Apuracao_grava_vales_e_baixa_estoque()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            Executa("INSERT INTO ESTQ_VALE_TRANSP (evlCodEmpresa, evlCodLinha, evlNroFilial, evlEstoque) VALUES (?, ?, 1, 100)", EMP, "D30")
            ' A face-value line D40 (fare 4,50): the value goes in notes of DI1, and leaves the stock.
            Executa("INSERT INTO LINHA (linCodLinha, linDenominacao, linCodPrestador, linTipoPassagem, linHabilitado, linCodIndicEconomico) VALUES (?, ?, ?, '3', 0, 'DI1')", "D40", "Facial", "DP1")
            Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '1')", "D40", New Date(2026, 1, 1), 4.5)
            Executa("INSERT INTO LINHA_INDIV_DATA (lidCodPessoa, lidCodLinha, lidNroPassagDia) VALUES (?, ?, 2)", 990401, "D40")
            Executa("INSERT INTO ESTQ_VALE_TRANSP (evlCodEmpresa, evlCodLinha, evlNroFilial, evlEstoque) VALUES (?, ?, 1, 1000)", EMP, "D40")
            ' The denominations for DI1 are reset to 100, 50, 20, 5 and 1, the only notes the
            ' composition below can use.
            Executa("DELETE FROM COMPOSICAO_CEDULA WHERE ccdCodIndicEconomico = 'DI1'")
            For Each v As Double In {100, 50, 20, 5, 1}
                Executa("INSERT INTO COMPOSICAO_CEDULA (ccdCodIndicEconomico, ccdValorFacial, ccdTpClassif) VALUES ('DI1', ?, 2)", v)
            Next
            Dim f = Menu(Of PelmeRa.f77VTApuracaoCusto)(mdi.mnuVTOpc(6))
            f.opOpcAtual(0).Value = True
            f.chkTpPessoa.Value = 1
            f.txeDataInicio.Text = "01/12/2026"
            f.txeDataFinal.Text = "31/12/2026"
            ' Criterion 1 with 22 typed days, as in the map test, so D30's 44 vouchers match that
            ' test.
            f.opCrtApur(1).Value = True
            f.txNroDias.Text = "22"
            f.ckAtualizEstq.Value = 1
            Avisos.Clear()
            Clica(f.cmdAtualiz)
            Assert.Equal(44.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ? AND vtiCodLinha = ?", EMP, 990401, "D30")))
            Assert.Equal(56.0, CDbl(Valor("SELECT evlEstoque FROM ESTQ_VALE_TRANSP WHERE evlCodEmpresa = ? AND evlCodLinha = ? AND evlNroFilial = 1", EMP, "D30")))
            Assert.Equal(802.0, CDbl(Valor("SELECT evlEstoque FROM ESTQ_VALE_TRANSP WHERE evlCodEmpresa = ? AND evlCodLinha = ? AND evlNroFilial = 1", EMP, "D40")))
            Dim notas As New List(Of String)
            ' Rows are read by cciCedula in descending order so the joined string starts at the
            ' largest note.
            Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT cciCedula, cciNroCedulas FROM COMPOSICAO_CEDULA_INDIV WHERE cciCodEmpresa = ? AND cciCodPessoa = ? AND cciCodLinha = ? ORDER BY cciCedula DESC", EMP, 990401, "D40")
            Do While Not rs.EOF
                notas.Add(CDbl(rs.Fields(0).Value) & "x" & CDbl(rs.Fields(1).Value))
                rs.MoveNext()
            Loop
            rs.Close()
            ' 198 is split from the largest note down: one 100 leaves 98, one 50 leaves 48, two
            ' 20s leave 8, one 5 leaves 3, and three 1s close it.
            Assert.Equal("100x1 50x1 20x2 5x1 1x3", String.Join(" ", notas))
        Finally
            Fecha()
        End Try
    End Sub

    ''' <summary>
    ''' The distribution screen prints two reports. opRelat(0) gives rbenvl, whose formula keeps
    ''' non-candidates of D01 and whose QbrLot parameter is 1. opRelat(1) gives rbenap. Only report
    ''' names and filter text are checked, so no rows are seeded.
    ''' </summary>
    <Fact>
    Public Sub J33_Distribuicao_imprime_entrega_e_apoio()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            Dim f = Menu(Of PelmeRa.f76VTEntregaVale)(mdi.mnuVTOpc(7))
            f.optOpc(0).Value = True
            f.chkTpPessoa.Value = 1
            f.txeDataInicio.Text = "01/12/2026"
            f.txeDataFinal.Text = "31/12/2026"
            f.opRelat(0).Value = True
            Botao(f.CRTBAR1, "IMPRIME")
            Dim pag As String = Pagina()
            Assert.Contains("rbenvl", pag)
            Assert.Contains("{VALE_TRANSP_INDIV.vtiCodEmpresa} = 'D01' and {MATRICULA_EXTERNA.mteCandidato} = 0", pag)
            Assert.Contains("QbrLot= 1", pag)
            f.opRelat(1).Value = True
            Botao(f.CRTBAR1, "IMPRIME")
            Assert.Contains("rbenap", Pagina())
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub
    ' The matrícula typed in the selector and Enter pressed.
    Private Shared Sub Matricula(ByVal f As PelmeRa.f76VTLinhaIndividual, ByVal sMatricula As String)
        ' Typing alone does not look the person up. The selector's own KeyPress handler is called
        ' on the CRMATR1 control, with the text box as sender and character 13 (Enter), as the key
        ' press would deliver it.
        f.CRMATR1.txMatricula.Text = sMatricula
        Chama(f.CRMATR1, "txMatricula_KeyPress", f.CRMATR1.txMatricula, New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>
    ''' INCLUI starts disabled and becomes available only once a person is selected. After the
    ''' inclusion, the person's lines show D30 in row 1 and D31 in row 2.
    ''' </summary>
    <Fact>
    Public Sub J29_Linhas_por_pessoa_inclui_dias_fixos_imprime_e_exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            Executa("INSERT INTO LINHA (linCodLinha, linDenominacao, linCodPrestador, linTipoPassagem, linHabilitado) VALUES (?, ?, ?, '1', 0)", "D31", "Expresso", "DP1")
            Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '1')", "D31", New Date(2026, 6, 1), 6.0)
            Dim f = Menu(Of PelmeRa.f76VTLinhaIndividual)(mdi.mnuVTOpc(2))
            Assert.False(BotaoAtivo(f.CRTBAR1, "INCLUI"))
            Matricula(f, "401")
            Assert.Equal("D30", f.grCot.TextMatrix(1, 0))
            ComModal(Of PelmeRa.f76VTLinhaIndivEdita)(Sub(d)
                                                          d.txCodLinha.Text = "D31"
                                                          d.txNroPass.Text = "3"
                                                          Botao(d.CRTBAR1, "SALVA")
                                                      End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            ' The dialog's 3 passages per day are stored against person 990401 and line D31,
            ' beside the 2 that Pessoa gave D30.
            Assert.Equal(3, CInt(Valor("SELECT lidNroPassagDia FROM LINHA_INDIV_DATA WHERE lidCodPessoa = ? AND lidCodLinha = ?", 990401, "D31")))
            Assert.Equal("D31", f.grCot.TextMatrix(2, 0))

            ' txDVlTransp and cmdSalva save the person's fixed VT days (15) to PESSOA_FIS_FUNC.
            ' This is separate from the per-line dialog.
            f.txDVlTransp.Text = "15"
            Clica(f.cmdSalva)
            Assert.Equal(15, CInt(Valor("SELECT pffDiasVlTransp FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", 990401)))

            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp As PelmeRa.f76VTLinhaIndivImp = Application.OpenForms.OfType(Of PelmeRa.f76VTLinhaIndivImp)().Single()
            ' optOpc(3) prints for the selected person, filtered by branch 1 and matrícula 401.
            imp.optOpc(3).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            Dim pag As String = Pagina()
            Assert.Contains("rblnin", pag)
            Assert.Contains("{MATRICULA_EXTERNA.mteNroFilial} = 1 and {MATRICULA_EXTERNA.mteNroMatrExterno} = 401", pag)
            ' The filter form is closed before the lines grid is used again.
            imp.Close()
            SemAvisos()

            ' Row 2 is D31, added above. Deleting it leaves D30 as the person's single line, which
            ' the two counts check.
            f.grCot.Row = 2
            Chama(f, "grCot_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM LINHA_INDIV_DATA WHERE lidCodPessoa = ? AND lidCodLinha = ?", 990401, "D31")))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM LINHA_INDIV_DATA WHERE lidCodPessoa = ?", 990401)))
            ' Incluir stays while the person is chosen, and goes with a matrícula not found.
            Assert.True(BotaoAtivo(f.CRTBAR1, "INCLUI"))
            ' There is no person with matrícula 999, so the selection is dropped and INCLUI is
            ' disabled again.
            Matricula(f, "999")
            Assert.False(BotaoAtivo(f.CRTBAR1, "INCLUI"))
        Finally
            Fecha()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the price and stock screens from the selected line. The grid's price column shows the
    ''' active fare, 4.50. Its decimal separator follows the culture, hence the Replace before
    ''' comparing.
    ''' </summary>
    <Fact>
    Public Sub J28_Precos_e_estoque_da_linha()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            Dim f = Menu(Of PelmeRa.f76VTLinhasTransp)(mdi.mnuVTOpc(0))
            Linha(f, "D30")
            Assert.Equal("4.50", f.grCot.TextMatrix(f.grCot.Row, 2).Replace(",", "."))
            ' The price screen: a new price, printed; leaving it ends the wait of the lines screen.
            Dim pag As String = ""
            ' cmdPrecos opens the price screen and does not return until that screen is left. So
            ' the steps on it are queued on a 200 ms timer whose tick runs inside that wait. The
            ' tick stops the timer first so it fires only once.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   t.Stop()
                                   Dim p As PelmeRa.f76VTPassagem = Application.OpenForms.OfType(Of PelmeRa.f76VTPassagem)().Single()
                                   Try
                                       ComModal(Of PelmeRa.f76VTPassagemEdita)(Sub(d)
                                                                                   d.IndData.Text = "01/12/2026"
                                                                                   d.IndValor.Text = "5"
                                                                                   Botao(d.CRTBAR1, "SALVA")
                                                                               End Sub, Sub() Botao(p.CRTBAR1, "INCLUI"))
                                       Botao(p.CRTBAR1, "IMPRIME")
                                       Dim imp As PelmeRa.f76VTPassagemPrecoImprime = Application.OpenForms.OfType(Of PelmeRa.f76VTPassagemPrecoImprime)().Single()
                                       imp.optOpc(1).Value = True
                                       Botao(imp.CRTBAR1, "IMPRIME")
                                       pag = Pagina()
                                       imp.Close()
                                   Finally
                                       ' SAI is in Finally so the price screen closes even when a
                                       ' step fails. That lets Clica(f.cmdPrecos) return instead
                                       ' of keeping the test waiting.
                                       Botao(p.CRTBAR1, "SAI")
                                   End Try
                               End Sub
            t.Start()
            Clica(f.cmdPrecos)
            ' pag is filled inside the tick, so the report checks come only after Clica has
            ' returned.
            t.Dispose()
            Assert.Equal(5.0, CDbl(Valor("SELECT lprValorPassagem FROM LINHA_PRECO WHERE lprCodLinha = ? AND lprDataPreco = ?", "D30", New Date(2026, 12, 1))))
            ' The new 01/12/2026 price takes lprReserva '1' and the 01/11/2026 one drops to '0',
            ' so the newest price is the active one.
            Assert.Equal("1", Valor("SELECT lprReserva FROM LINHA_PRECO WHERE lprCodLinha = ? AND lprDataPreco = ?", "D30", New Date(2026, 12, 1)))
            Assert.Equal("0", Valor("SELECT lprReserva FROM LINHA_PRECO WHERE lprCodLinha = ? AND lprDataPreco = ?", "D30", New Date(2026, 11, 1)))
            Assert.Contains("rblnpr", pag)
            Assert.Contains("{LINHA_PRECO.lprCodLinha} = 'D30'", pag)
            Linha(f, "D30")
            ' Reselected after the price screen closes, D30 now shows the new fare, 5.00.
            Assert.Equal("5.00", f.grCot.TextMatrix(f.grCot.Row, 2).Replace(",", "."))

            ' The stock screen: branch 1 gets 300 vouchers, printed for this line.
            Clica(f.cmdEstoque)
            ' Unlike the price screen, the stock screen is already open when Clica returns, so it
            ' is fetched from the open forms.
            Dim e As PelmeRa.f76VTEstoque = Application.OpenForms.OfType(Of PelmeRa.f76VTEstoque)().Single()
            ComModal(Of PelmeRa.f76VTEstoqueEdita)(Sub(d)
                                                       d.txNroFilial.Text = "1"
                                                       d.txNomeFilial.Text = "Filial Um"
                                                       d.IndValor.Text = "300"
                                                       Botao(d.CRTBAR1, "SALVA")
                                                   End Sub, Sub() Botao(e.CRTBAR1, "INCLUI"))
            ' Prestador removed every stock row of D01, so the 300 typed is the whole stock of D30
            ' at branch 1.
            Assert.Equal(300.0, CDbl(Valor("SELECT evlEstoque FROM ESTQ_VALE_TRANSP WHERE evlCodEmpresa = ? AND evlCodLinha = ? AND evlNroFilial = 1", EMP, "D30")))
            Assert.Equal("Filial Um", e.grCot.TextMatrix(1, 1))
            Botao(e.CRTBAR1, "IMPRIME")
            Dim ei As PelmeRa.f76VTEstoqueImprime = Application.OpenForms.OfType(Of PelmeRa.f76VTEstoqueImprime)().Single()
            ei.optOpc(1).Value = True
            Botao(ei.CRTBAR1, "IMPRIME")
            pag = Pagina()
            Assert.Contains("rbestq", pag)
            ' optOpc(1) restricts the print to line D30 of D01.
            Assert.Contains("{LINHA.linCodLinha} = 'D30'and {ESTQ_VALE_TRANSP.evlCodEmpresa} = 'D01'", pag)
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub
    ' A line whose newest price is not the active one stops the list until the definition runs.
    <Fact>
    Public Sub J28_Definir_precos_ativos_marca_o_preco_mais_novo()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            ' Every D30 price is made inactive, then an older price from 01/06/2025 is added as
            ' the active one. The newest price, 01/11/2026, is therefore not active.
            Executa("UPDATE LINHA_PRECO SET lprReserva = '0' WHERE lprCodLinha = ?", "D30")
            Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '1')", "D30", New Date(2025, 6, 1), 3.0)
            Dim f = Menu(Of PelmeRa.f76VTLinhasTransp)(mdi.mnuVTOpc(0))
            ' Opening the screen raises the warning and leaves the grid empty: row 1, column 0 is
            ' blank.
            Assert.Contains(Avisos, Function(a) a.StartsWith("Execute a rotina de definição dos preços ativos!"))
            Assert.Equal("", f.grCot.TextMatrix(1, 0))
            Avisos.Clear()
            ' cmdDefPrecos marks D30's newest price, 01/11/2026, as the only row at '1', so the
            ' line is listed again at 4.50.
            Clica(f.cmdDefPrecos)
            Assert.Equal("1", Valor("SELECT lprReserva FROM LINHA_PRECO WHERE lprCodLinha = ? AND lprDataPreco = ?", "D30", New Date(2026, 11, 1)))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM LINHA_PRECO WHERE lprCodLinha = ? AND lprReserva = '1'", "D30")))
            Linha(f, "D30")
            Assert.Equal("4.50", f.grCot.TextMatrix(f.grCot.Row, 2).Replace(",", "."))
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub
    ' Posting to payroll: the December payroll 01.02 marked, lot DL1 with rubric 501.
    <Fact>
    Public Sub J32_Apuracao_lanca_lote_e_movimento_na_folha()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            ' Folha() creates sheet 0102, a benefit sheet valid through December 2026. cmdAprop
            ' lists it below as 01.02.
            Folha()
            Executa("DELETE FROM RUBRICA WHERE rubCodEmpresa = ?", EMP)
            ' Rubric 501 is recreated with reference range 0 to 999 and value range 0 to 9999; the
            ' 198 posted falls inside.
            Executa("INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubCodFolhaPadrao, rubHabilitada, rubReferMinima, rubReferMaxima, rubValorMinimo, rubValorMaximo) VALUES (?, '501', 'Vale Transporte', '0102', 0, 0, 999, 0, 9999)", EMP)
            Executa("DELETE FROM MOVIMENTO WHERE movCodEmpresa = ?", EMP)
            Executa("DELETE FROM MOVIMENTO_LOTE WHERE mltCodEmpresa = ?", EMP)
            Dim f = Menu(Of PelmeRa.f77VTApuracaoCusto)(mdi.mnuVTOpc(6))
            f.opOpcAtual(0).Value = True
            f.chkTpPessoa.Value = 1
            f.txeDataInicio.Text = "01/12/2026"
            f.txeDataFinal.Text = "31/12/2026"
            f.opCrtApur(1).Value = True
            f.txNroDias.Text = "22"
            ' cmdAprop fills the sheet grid: code 01.02, name Mensal and, in column 3, the
            ' validity start 01/12/2026.
            Clica(f.cmdAprop)
            Assert.Equal("01.02", f.grCot.TextMatrix(1, 0))
            Assert.Equal("Mensal", f.grCot.TextMatrix(1, 1))
            Assert.Equal("01/12/2026", f.grCot.TextMatrix(1, 3))
            ' Tab 1 holds the posting parameters. Clicking row 1 chooses the sheet, which column 7
            ' shows again once lot and rubric are typed.
            f.SSTab1.SelectedIndex = 1
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            f.txCodLote.Text = "DL1"
            f.txDenomLote.Text = "VT Dezembro"
            f.txCodRub.Text = "501"
            Assert.Equal("01.02", f.grCot.TextMatrix(1, 7))
            f.chkConfAprop.Value = 1
            ' With chkConfAprop ticked, cmdConfParam accepts lot DL1 and rubric 501 without a
            ' warning.
            Clica(f.cmdConfParam)
            SemAvisos()
            Clica(f.cmdAtualiz)
            ' Exactly one warning is expected from the run. On failure the message shows every
            ' warning joined by " | ".
            Assert.True(Avisos.Count = 1, String.Join(" | ", Avisos))
            ' The posted value is the vouchers' worth, 44 × 4.50 = 198, on rubric 501, and the
            ' movement carries the lot code. The lot's total equals it because 990401 is the only
            ' person.
            Assert.Equal(198.0, CDbl(Valor("SELECT SUM(movValor) FROM MOVIMENTO WHERE movCodEmpresa = ? AND movCodPessoa = ? AND movCodRubrica = '501'", EMP, 990401)))
            Assert.Equal("DL1", Valor("SELECT movIdentProces FROM MOVIMENTO WHERE movCodEmpresa = ? AND movCodPessoa = ?", EMP, 990401))
            Assert.Equal(198.0, CDbl(Valor("SELECT mltTotalLote FROM MOVIMENTO_LOTE WHERE mltCodEmpresa = ? AND mltCodLote = 'DL1'", EMP)))
            ' A second run, refused because lot DL1 is already there, keeps the earlier results.
            Avisos.Clear()
            Clica(f.cmdAtualiz)
            Assert.Contains("Registro já cadastrado.", Avisos)
            Assert.Equal(44.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ? AND vtiCodLinha = ?", EMP, 990401, "D30")))
        Finally
            Fecha()
        End Try
    End Sub
    ' Payroll sheet 01.02 (a benefit sheet) of D01 for December 2026, in force in the month given (December by default).
    Private Shared Sub Folha(Optional ByVal iMesVigencia As Integer = 12)
        ' The competence is always 202612; only the validity moves, running from the 1st to the
        ' last day of iMesVigencia as given by Date.DaysInMonth. For example, 11 gives 01/11 to
        ' 30/11/2026, which the refusal tests use to fall outside a December period.
        Executa("DELETE FROM TIPO_FOLHA WHERE tpfCodEmpresa = ?", EMP)
        Executa("INSERT INTO TIPO_FOLHA (tpfCodEmpresa, tpfCodFolha, tpfDenominacao, tpfTipoFolha, tpfFolhaBeneficio) VALUES (?, '0102', 'Mensal', 1, '1')", EMP)
        Executa("DELETE FROM PARAMETRO_CALCULO WHERE pclCodEmpresa = ?", EMP)
        Executa("INSERT INTO PARAMETRO_CALCULO (pclCodEmpresa, pclCodFolha, pclCaracFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclValidFolha, pclReserva) VALUES (?, 102, 0, 202612, ?, ?, 0, ' 0102')",
                EMP, New Date(2026, iMesVigencia, 1), New Date(2026, iMesVigencia, Date.DaysInMonth(2026, iMesVigencia)))
    End Sub

    ' Criterion Folha de Benefícios: the days are the DiasVTrans rubric's references in the sheet.
    <Fact>
    Public Sub J30_Mapa_pela_folha_de_beneficios()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            Pessoa()
            Folha()
            Executa("DELETE FROM RUBRICA_VINCULO WHERE rbvCodEmpresa = ?", EMP)
            ' Rubric 777 is linked under the name DiasVTrans. The person's financial record holds
            ' reference 20 for it in sheet 0102, December 2026. The map reads those 20 days: 2 ×
            ' 20 = 40 vouchers.
            Executa("INSERT INTO RUBRICA_VINCULO (rbvCodEmpresa, rbvCodRubrica, rbvNome) VALUES (?, '777', 'DiasVTrans')", EMP)
            Executa("DELETE FROM FICHAFINANC_DETALHE WHERE finCodPessoa = ?", 990401)
            Executa("INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finCodigoRubrica, finDataCompet, finTipoFolhaSecund, FINDTINICVIGENCIA, finDtFimVigencia, finCaracFolha, finValorReferencia) VALUES (?, 777, 202612, '0102', ?, ?, 0, 20)",
                    990401, New Date(2026, 12, 1), New Date(2026, 12, 31))
            ' Criterion 3 lists the sheets. Row 1 is clicked to choose 01.02 before printing.
            Dim f = Mapa(mdi, 3)
            Assert.Equal("01.02", f.grCot.TextMatrix(1, 0))
            Assert.Equal("Mensal", f.grCot.TextMatrix(1, 1))
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            Botao(f.CRTBAR1, "IMPRIME")
            SemAvisos()
            Assert.Equal(40.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ? AND vtiCodLinha = ?", EMP, 990401, "D30")))
            Assert.Contains("rbutv", Pagina())
        Finally
            Fecha()
        End Try
    End Sub
    ' Criterion Calendário: the period's days less the schedule's days off (25-27) and the absence
    ' (21-22); vacation (14-18) counts only when "Férias Proporcional" is unticked.
    <Fact>
    Public Sub J30_Mapa_pelo_calendario_e_pelo_grupo_de_horario()
        ' With Férias Proporcional ticked, the default checked below, December's 31 days lose 3
        ' days off, 2 absent days and 5 vacation days: 21 × 2 = 42. Unticked, the vacation days
        ' stay: 26 × 2 = 52. Criterion 2 takes the group's 20 days instead: 40.
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            Pessoa()
            Executa("UPDATE TIPO_PESSOA SET tppPesFisCadastro = '1' WHERE tppCodTipoPessoa = 'DT'")
            Executa("DELETE FROM RGL_HORARIO WHERE CodEmpresa = ?", EMP)
            ' The calendar is reached through the person's schedule 1, set by Pessoa. Schedule 1
            ' belongs to group DG, and DG's calendar marks 25 to 27 December with TipoOcorrencia
            ' 1.
            Executa("INSERT INTO RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo) VALUES (?, '1', 'DG')", EMP)
            Executa("DELETE FROM RGL_HORARIO_CALENDARIO WHERE CodEmpresa = ?", EMP)
            For d As Integer = 25 To 27
                Executa("INSERT INTO RGL_HORARIO_CALENDARIO (CodEmpresa, CodGrupo, Dia, TipoOcorrencia) VALUES (?, 'DG', ?, 1)", EMP, New Date(2026, 12, d))
            Next
            Executa("DELETE FROM SITUACAO_PESSOA WHERE sitCodPessoa = ?", 990401)
            Executa("INSERT INTO SITUACAO_PESSOA (sitCodPessoa, sitCodSituacao, sitDatainicio, sitDataFim) VALUES (?, '2', ?, ?)", 990401, New Date(2026, 12, 14), New Date(2026, 12, 18))
            Executa("INSERT INTO SITUACAO_PESSOA (sitCodPessoa, sitCodSituacao, sitDatainicio, sitDataFim) VALUES (?, '5', ?, ?)", 990401, New Date(2026, 12, 21), New Date(2026, 12, 22))
            Dim f = Mapa(mdi, 0)
            Assert.Equal(1, CInt(f.chkFerias.Value))
            Botao(f.CRTBAR1, "IMPRIME")
            Pagina()
            Assert.Equal(42.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ?", EMP, 990401)))
            f.chkFerias.Value = 0
            Botao(f.CRTBAR1, "IMPRIME")
            Pagina()
            Assert.Equal(52.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ?", EMP, 990401)))
            ' Criterion Dias Grupo Horário: 20 VT days of schedule group DG.
            Executa("DELETE FROM RGL_GRUPO_HORARIO WHERE CodEmpresa = ?", EMP)
            Executa("INSERT INTO RGL_GRUPO_HORARIO (CodEmpresa, CodGrupo, DiasValeTransporte) VALUES (?, 'DG', 20)", EMP)
            ' The same map form is printed again with the criterion switched, so the rows from the
            ' previous print are replaced, as the 40 shows.
            f.opCrtApur(2).Value = True
            Botao(f.CRTBAR1, "IMPRIME")
            Pagina()
            Assert.Equal(40.0, CDbl(Valor("SELECT vtiQtdeVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ?", EMP, 990401)))
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub
    ' Refusals: a period over two months (map), a marked sheet valid wholly outside the period (map), a
    ' zero purchase, a line code that does not exist.
    <Fact>
    Public Sub Criticas_recusam_sem_gravar()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            Pessoa()
            Dim m = Menu(Of PelmeRa.f77VTUtilizacaoVale)(mdi.mnuVTOpc(4))
            m.optOpc(0).Value = True
            m.txeDataInicio.Text = "01/11/2026"
            ' 01/11/2026 to 05/01/2027 touches November, December and January. The map refuses
            ' with one warning before printing, and no preview form is opened.
            m.txeDataFinal.Text = "05/01/2027"
            Botao(m.CRTBAR1, "IMPRIME")
            Assert.Equal("Período de apuraçao não pode envolver mais de dois meses!", Avisos.Single())
            Assert.Empty(Application.OpenForms.OfType(Of RelatoriosStandIn.FPreviaRelatorio)())

            ' Map by a marked sheet whose validity (November) lies wholly before the period (December).
            Folha(11)
            Executa("DELETE FROM RUBRICA_VINCULO WHERE rbvCodEmpresa = ?", EMP)
            Executa("INSERT INTO RUBRICA_VINCULO (rbvCodEmpresa, rbvCodRubrica, rbvNome) VALUES (?, '777', 'DiasVTrans')", EMP)
            Avisos.Clear()
            m = Mapa(mdi, 3)
            m.grCot.Row = 1
            Chama(m, "grCot_Click")
            Botao(m.CRTBAR1, "IMPRIME")
            Assert.Equal("O período de apuração difere das datas de vigência da folha!!", Avisos.Single())
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM VALE_TRANSP_INDIV WHERE vtiCodPessoa = ?", 990401)))
            Assert.Empty(Application.OpenForms.OfType(Of RelatoriosStandIn.FPreviaRelatorio)())

            Avisos.Clear()
            Dim a = Menu(Of PelmeRa.f76VTAquisicaoVale)(mdi.mnuVTOpc(5))
            ' With quantity 0, confirming the purchase gives a single warning and writes no
            ' history row for D01.
            a.grCot.Row = 1
            a.grCot.Col = 0
            Chama(a, "grCot_Click")
            a.txNroFilial.Text = "1"
            a.IndData.Text = "10/12/2026"
            a.IndValor.Text = "0"
            Clica(a.cmdConfirma)
            Assert.Single(Avisos)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM HIST_AQS_VL_TRANSP WHERE havCodEmpresa = ?", EMP)))

            Avisos.Clear()
            Dim p = Menu(Of PelmeRa.f76VTLinhaIndividual)(mdi.mnuVTOpc(2))
            Matricula(p, "401")
            ComModal(Of PelmeRa.f76VTLinhaIndivEdita)(Sub(d)
                                                          ' DXX is never created. After the refused SALVA,
                                                          ' CANCELA closes the dialog so the step can finish.
                                                          d.txCodLinha.Text = "DXX"
                                                          d.txNroPass.Text = "2"
                                                          Botao(d.CRTBAR1, "SALVA")
                                                          Botao(d.CRTBAR1, "CANCELA")
                                                      End Sub, Sub() Botao(p.CRTBAR1, "INCLUI"))
            Assert.Contains("Código de Linha inexistente ou desabilitado!", Avisos)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM LINHA_INDIV_DATA WHERE lidCodLinha = 'DXX'")))
        Finally
            Fecha()
        End Try
    End Sub
    ' Person 990401 with a second line D31 (fare 4,50), two passages each, on the calendar of December
    ' 2026: 22 working days (weekends and the 25th off), 2 on vacation (14-15) and 2 absent (21-22).
    Private Shared Sub DuasLinhas()
        ' The nine calendar days are December 2026's weekends plus the 25th, so 31 - 9 = 22
        ' working days. With vacation counted and the 2 absent days removed, that leaves 20. Each
        ' line then gets 2 × 20 = 40 vouchers, worth 40 × 4.50 = 180.
        Pessoa()
        Executa("INSERT INTO LINHA (linCodLinha, linDenominacao, linCodPrestador, linTipoPassagem, linHabilitado) VALUES (?, ?, ?, '1', 0)", "D31", "Expresso", "DP1")
        Executa("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES (?, ?, ?, '1')", "D31", New Date(2026, 1, 1), 4.5)
        Executa("INSERT INTO LINHA_INDIV_DATA (lidCodPessoa, lidCodLinha, lidNroPassagDia) VALUES (?, ?, 2)", 990401, "D31")
        Executa("UPDATE TIPO_PESSOA SET tppPesFisCadastro = '1' WHERE tppCodTipoPessoa = 'DT'")
        Executa("DELETE FROM RGL_HORARIO WHERE CodEmpresa = ?", EMP)
        Executa("INSERT INTO RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo) VALUES (?, '1', 'DG')", EMP)
        Executa("DELETE FROM RGL_HORARIO_CALENDARIO WHERE CodEmpresa = ?", EMP)
        For Each d As Integer In {5, 6, 12, 13, 19, 20, 25, 26, 27}
            Executa("INSERT INTO RGL_HORARIO_CALENDARIO (CodEmpresa, CodGrupo, Dia, TipoOcorrencia) VALUES (?, 'DG', ?, 1)", EMP, New Date(2026, 12, d))
        Next
        Executa("DELETE FROM SITUACAO_PESSOA WHERE sitCodPessoa = ?", 990401)
        Executa("INSERT INTO SITUACAO_PESSOA (sitCodPessoa, sitCodSituacao, sitDatainicio, sitDataFim) VALUES (?, '2', ?, ?)", 990401, New Date(2026, 12, 14), New Date(2026, 12, 15))
        Executa("INSERT INTO SITUACAO_PESSOA (sitCodPessoa, sitCodSituacao, sitDatainicio, sitDataFim) VALUES (?, '5', ?, ?)", 990401, New Date(2026, 12, 21), New Date(2026, 12, 22))
    End Sub

    ' The Mapa from its menu item, over December 2026 for every person type, with criterion iCriterio.
    Private Shared Function Mapa(ByVal mdi As PelmeRa.MDICSB, ByVal iCriterio As Integer) As PelmeRa.f77VTUtilizacaoVale
        ' iCriterio picks the opCrtApur button as the tests use it: 0 calendar, 1 typed days, 2
        ' schedule group, 3 benefit sheet. The option and the person-type box are set before the
        ' dates, the same order the apuração tests follow by hand.
        Dim f = Menu(Of PelmeRa.f77VTUtilizacaoVale)(mdi.mnuVTOpc(4))
        f.optOpc(0).Value = True
        f.chkTpPessoa.Value = 1
        f.txeDataInicio.Text = "01/12/2026"
        f.txeDataFinal.Text = "31/12/2026"
        f.opCrtApur(iCriterio).Value = True
        Return f
    End Function

    ' Line, vouchers and value of each of person 990401's lines.
    Private Shared Function Vales() As String
        Dim l As New List(Of String)
        ' Builds one "line quantity value" entry per VALE_TRANSP_INDIV row of the person, ordered
        ' by line code and joined by " | ". Numbers follow the current culture, so callers replace
        ' commas with dots before comparing with text such as "D30 40 180.00".
        Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT vtiCodLinha, vtiQtdeVales, vtiValorVales FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ? AND vtiCodPessoa = ? ORDER BY vtiCodLinha", EMP, 990401)
        Do While Not rs.EOF
            l.Add(rs.Fields(0).Value & " " & CDbl(rs.Fields(1).Value) & " " & CDbl(rs.Fields(2).Value).ToString("0.00"))
            rs.MoveNext()
        Loop
        rs.Close()
        Return String.Join(" | ", l)
    End Function

    ' Criterion Calendário with "Férias Proporcional" unticked: the vacation days count once per person.
    <Fact>
    Public Sub J30_Mapa_conta_as_ferias_uma_vez_por_pessoa()
        ' The vacation days are shared by two lines. Each line gets the same 40 vouchers a single
        ' line would, 20 days × 2, worth 180.00.
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Ok)
        Try
            DuasLinhas()
            Dim f = Mapa(mdi, 0)
            f.chkFerias.Value = 0
            Botao(f.CRTBAR1, "IMPRIME")
            Assert.Contains("rbutv", Pagina())
            SemAvisos()
            Assert.Equal("D30 40 180.00 | D31 40 180.00", Vales().Replace(",", "."))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J32_Apuracao_conta_as_ferias_uma_vez_por_pessoa()
        ' The same two-line person, run through the apuração with criterion 0 and vacation
        ' unticked, gives the map's result: 40 vouchers and 180.00 per line.
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            DuasLinhas()
            Dim f = Menu(Of PelmeRa.f77VTApuracaoCusto)(mdi.mnuVTOpc(6))
            f.opOpcAtual(0).Value = True
            f.chkTpPessoa.Value = 1
            f.txeDataInicio.Text = "01/12/2026"
            f.txeDataFinal.Text = "31/12/2026"
            f.opCrtApur(0).Value = True
            f.chkFerias.Value = 0
            Clica(f.cmdAtualiz)
            Assert.Equal("D30 40 180.00 | D31 40 180.00", Vales().Replace(",", "."))
        Finally
            Fecha()
        End Try
    End Sub

    ' Criterion Folha de Benefícios: a marked sheet in force only in November is refused for December.
    <Fact>
    Public Sub J32_Apuracao_recusa_folha_fora_do_periodo()
        ' The only sheet is valid in November, while the period is December. With criterion 3 and
        ' row 1 of grCotF chosen, cmdAtualiz gives one warning and writes no voucher row for D01.
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            Folha(11)
            Executa("DELETE FROM RUBRICA_VINCULO WHERE rbvCodEmpresa = ?", EMP)
            Executa("INSERT INTO RUBRICA_VINCULO (rbvCodEmpresa, rbvCodRubrica, rbvNome) VALUES (?, '777', 'DiasVTrans')", EMP)
            Dim f = Menu(Of PelmeRa.f77VTApuracaoCusto)(mdi.mnuVTOpc(6))
            f.opOpcAtual(0).Value = True
            f.chkTpPessoa.Value = 1
            f.txeDataInicio.Text = "01/12/2026"
            f.txeDataFinal.Text = "31/12/2026"
            f.opCrtApur(3).Value = True
            f.grCotF.Row = 1
            ' On this form the sheet grid is grCotF, so its own click handler is called rather
            ' than grCot_Click.
            Chama(f, "grCotF_Click")
            Avisos.Clear()
            Clica(f.cmdAtualiz)
            Assert.Equal("O período de apuração difere das datas de vigência da folha!!", Avisos.Single())
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = ?", EMP)))
        Finally
            Fecha()
        End Try
    End Sub

    ' A sheet of type 6 shown as "Compl." in the grids is read back as complementary (1), not normal.
    <Fact>
    Public Sub CaracFolha_tipo_6_volta_como_complementar()
        ' The literal for number 1 with type 6 is "Compl.", and reading "Compl." back with type 6
        ' gives 1 as a Short, so the conversion works both ways.
        Assert.Equal("Compl.", C_CES.C_fCaracFolhaLit(1, 6))
        Assert.Equal(1S, C_CES.C_fCaracFolhaNum("Compl.", 6))
    End Sub

    ' Linhas por Pessoa: the edit dialog closed without SALVA saves nothing.
    <Fact>
    Public Sub J29_Linhas_por_pessoa_fechada_sem_salvar_nao_grava()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            Executa("INSERT INTO LINHA (linCodLinha, linDenominacao, linCodPrestador, linTipoPassagem, linHabilitado) VALUES (?, ?, ?, '1', 0)", "D31", "Expresso", "DP1")
            Dim f = Menu(Of PelmeRa.f76VTLinhaIndividual)(mdi.mnuVTOpc(2))
            Matricula(f, "401")
            ' The body fills line and passages but never presses SALVA. Closing the dialog leaves
            ' no D31 row for the person and raises no warning.
            ComModal(Of PelmeRa.f76VTLinhaIndivEdita)(Sub(d)
                                                          d.txCodLinha.Text = "D31"
                                                          d.txNroPass.Text = "3"
                                                      End Sub, Sub() Botao(f.CRTBAR1, "INCLUI"))
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM LINHA_INDIV_DATA WHERE lidCodPessoa = ? AND lidCodLinha = ?", 990401, "D31")))
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub

    ' A pay item code typed with a letter, without Enter, is refused when the parameters are confirmed.
    <Fact>
    Public Sub J32_Apuracao_recusa_rubrica_nao_numerica()
        Dim mdi As PelmeRa.MDICSB = Inicia(EMP, "Empresa VT", "ADMVT", MsgBoxResult.Yes)
        Try
            Pessoa()
            Folha()
            Dim f = Menu(Of PelmeRa.f77VTApuracaoCusto)(mdi.mnuVTOpc(6))
            f.opOpcAtual(0).Value = True
            f.chkTpPessoa.Value = 1
            f.txeDataInicio.Text = "01/12/2026"
            f.txeDataFinal.Text = "31/12/2026"
            f.opCrtApur(1).Value = True
            f.txNroDias.Text = "22"
            Clica(f.cmdAprop)
            f.SSTab1.SelectedIndex = 1
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            f.txCodLote.Text = "DL1"
            f.txDenomLote.Text = "VT Dezembro"
            ' "5O1" has the letter O in the middle. Since Enter is never pressed, the check it
            ' meets is the one in cmdConfParam, which gives a single warning.
            f.txCodRub.Text = "5O1"
            Avisos.Clear()
            Clica(f.cmdConfParam)
            Assert.Equal("Código da rubrica inválido.", Avisos.Single())
        Finally
            Fecha()
        End Try
    End Sub
End Class
