' Cadastros menu (J11-J17): each screen opened from the main window's menu, driven through its toolbar.
Public Class CadastrosTests

    ' Main window behind the licence check with company A01 picked; message boxes answer pResposta.
    Private Shared Function Inicia(ByVal pResposta As MsgBoxResult) As PelmeRa.MDICSB
        ' Company A01 is given its name here; the salary-table page later prints this same name in
        ' its NomEmpr formula.
        Return Comum.Inicia("A01", "Empresa Cadastros", "ACAD", pResposta)
    End Function

    <Fact>
    Public Sub J11_Grupos_Inclui_Edita_Classes_Cargos_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        ' Every table this test writes is emptied for A01, links and classes before groups and
        ' positions, so the grid starts with no group and G1 becomes row 1.
        For Each t In {"CES_CLASSE_CARGO", "CES_CLASSE", "CES_GRUPO_ATIVIDADE", "CES_CARGO"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Try
            ' mnuCadOpc(0) opens the groups screen; Menu returns that form so its controls can be
            ' driven directly.
            Dim f = Menu(Of PelmeRa.f76Grupos)(mdi.mnuCadOpc(0))
            ' INCLUI puts the screen in include mode before the boxes are filled, and SALVA then
            ' inserts the group.
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodGrupo.Text = "g1"
            f.txDenom.Text = "Grupo Um"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Grupo Um", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))
            ' Grid rows start at 1; row 0 is the header, which the row searches elsewhere in this
            ' file also skip.
            f.grGrade.Row = 1
            ' Chama runs grGrade_Click by name once Row is set, as a user's click would; the row
            ' is loaded into the boxes and the next SALVA updates G1.
            Chama(f, "grGrade_Click")
            Assert.Equal("G1", f.txCodGrupo.Text)
            f.txDenom.Text = "Grupo Alterado"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Grupo Alterado", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))

            ' print of the current group keeps the company filter
            f.grGrade.Row = 1
            ' The row is clicked again before printing, so the print window opens on G1.
            Chama(f, "grGrade_Click")
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76GruposImprime)().Single()
            ' Option 1 of the print window limits the report to the current group.
            imp.optOpc(1).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            ' Pagina returns the page's text; its selection formula must hold both the company
            ' filter and the group filter.
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("{CES_GRUPO_ATIVIDADE.CODEMPRESA} = 'A01' and {CES_GRUPO_ATIVIDADE.CODGRUPO} = 'G1'", sPag)

            ' classes of the group
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            ' ComModal takes two actions: the first runs inside the modal classes window, and the
            ' second, a click on cmdClasses, opens it.
            ComModal(Of PelmeRa.f76GrupoClasses)(Sub(c)
                                                    Botao(c.CRTBAR1, "INCLUI")
                                                    ' Class C1 spans 10 to 20 points.
                                                    c.txCodClasse.Text = "C1" : c.txNroPtsInf.Text = "10" : c.txNroPtsSup.Text = "20"
                                                    Botao(c.CRTBAR1, "SALVA")
                                                End Sub, Sub() Clica(f.cmdClasses))
            ' CStr lets the check pass whether the column comes back as a number or as text.
            Assert.Equal("20", CStr(Valor("SELECT PontosSuperior FROM CES_CLASSE WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodClasse='C1'")))

            ' a position linked to the class
            Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', 'K1', 'Cargo Um', 0)")
            ' Position K1 was put straight into the table, so the positions window has one to
            ' link.
            ComModal(Of PelmeRa.f76GrupoCargos)(Sub(g)
                                                   Botao(g.CRTBAR1, "INCLUI")
                                                   ' Index 0 is C1, the only class of G1 at this point;
                                                   ' the position is given through lblCargo's caption.
                                                   g.cbClasses.SelectedIndex = 0
                                                   g.lblCargo.Caption = "K1"
                                                   Botao(g.CRTBAR1, "SALVA")
                                               End Sub, Sub() Clica(f.cmdCargos))
            Assert.Equal("C1", CStr(Valor("SELECT CodClasse FROM CES_CLASSE_CARGO WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodCargo='K1'")))

            ' refused while classes use the group
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            ' With class C1 and its link to K1 in place, EXCLUI must leave G1 in the table, even
            ' though message boxes answer Yes.
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.NotNull(Valor("SELECT CodGrupo FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))
            ' The link and the class are removed by SQL; the same EXCLUI, with G1 still the
            ' current row, then deletes the group.
            Executa("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = 'A01'")
            Executa("DELETE FROM CES_CLASSE WHERE CodEmpresa = 'A01'")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Null(Valor("SELECT CodGrupo FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))
        Finally
            Fecha()
        End Try
    End Sub
    ' A group's row picked after Include, then saved: the group is edited. In its classes, a class
    ' picked after Include is edited, and a class no position uses is deleted beside one in use.
    <Fact>
    Public Sub J11_Grupos_Classes_EditaAposIncluir_ExcluiClasseSemCargos()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        ' C2 spans 11 to 20 and no position uses it; C1 is linked to K1 on the next line, so C1 is
        ' in use.
        Executa("INSERT INTO CES_CLASSE (CodEmpresa, CodGrupo, CodClasse, PontosInferior, PontosSuperior) VALUES ('A01', 'G1', 'C2', 11, '20')")
        Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('A01', 'G1', 'C1', 'K1')")
        Try
            Dim f = Menu(Of PelmeRa.f76Grupos)(mdi.mnuCadOpc(0))
            Botao(f.CRTBAR1, "INCLUI")
            ' INCLUI is pressed before the row is clicked; the query after the save passes only if
            ' the existing G1 row was updated.
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            f.txDenom.Text = "Grupo Alterado"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Grupo Alterado", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))

            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            ComModal(Of PelmeRa.f76GrupoClasses)(Sub(c)
                                                    Botao(c.CRTBAR1, "INCLUI")
                                                    ' Rows are found by the code in column 0, so the
                                                    ' test does not rely on the grid's order; First
                                                    ' throws when no row holds the code.
                                                    c.grGrade.Row = Enumerable.Range(1, c.grGrade.Rows - 1).First(Function(i) c.grGrade.TextMatrix(i, 0) = "C1")
                                                    Chama(c, "grGrade_Click")
                                                    ' C1's upper bound, 10 from GrupoComClasse, becomes
                                                    ' 15.
                                                    c.txNroPtsSup.Text = "15"
                                                    Botao(c.CRTBAR1, "SALVA")
                                                    c.grGrade.Row = Enumerable.Range(1, c.grGrade.Rows - 1).First(Function(i) c.grGrade.TextMatrix(i, 0) = "C2")
                                                    Chama(c, "grGrade_Click")
                                                    ' C2 has no position, so this delete goes through,
                                                    ' while C1, linked to K1, stays.
                                                    Botao(c.CRTBAR1, "EXCLUI")
                                                End Sub, Sub() Clica(f.cmdClasses))
            ' The messages shown, joined with |, are the failure text, so a refused save explains
            ' itself.
            Assert.True("15" = CStr(Valor("SELECT PontosSuperior FROM CES_CLASSE WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodClasse='C1'")), String.Join("|", Avisos))
            Assert.Null(Valor("SELECT CodClasse FROM CES_CLASSE WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodClasse='C2'"))
        Finally
            Fecha()
        End Try
    End Sub

    ' The row of Job Id 7101 clicked in the list.
    Private Shared Sub LinhaJobId(ByVal f As PelmeRa.f77CadJobId)
        ' Rows 1 to Rows-1 are searched for 7101 in column 0; First throws when no row holds it,
        ' which fails the test at once.
        f.grFilial.Row = Enumerable.Range(1, f.grFilial.Rows - 1).First(Function(i) f.grFilial.TextMatrix(i, 0) = "7101")
        ' The click handler is run by name after Row is set.
        Chama(f, "grFilial_Click")
    End Sub

    <Fact>
    Public Sub J16_JobId_Lista_Inclui_Edita_Exclui()
        ' the Job Id item is offered to customer CST0003 only
        HSIS.CustomID = "CST0003"
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        ' Job Ids are cleared by their code only; the query names no company.
        Executa("DELETE FROM CES_JOBID WHERE CodigoJobId = ?", 7101)
        Try
            Dim f = Menu(Of PelmeRa.f77CadJobId)(mdi.mnuCadOpc(8))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodigoJobId.Text = "7101"
            f.txDenominacao.Text = "Analista"
            ' The description is 272 characters, 260 a's and then Faz analises; EDITA must show it
            ' whole, so neither the save nor the reload cuts text past 255 characters.
            f.txDescricao.Text = New String("a"c, 260) & "Faz analises"
            Botao(f.CRTBAR1, "SALVA")
            Assert.True("Analista" = CStr(Valor("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = 7101")), String.Join("|", Avisos))
            ' The row is clicked before EDITA and again before EXCLUI, so both act on 7101.
            LinhaJobId(f)
            Botao(f.CRTBAR1, "EDITA")
            Assert.Equal(New String("a"c, 260) & "Faz analises", f.txDescricao.Text)
            f.txDenominacao.Text = "Analista Sr"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Analista Sr", Valor("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = 7101"))
            LinhaJobId(f)
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Null(Valor("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = 7101"))
        Finally
            ' The customer ID is cleared so that later tests start without it.
            HSIS.CustomID = ""
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J12_Cargos_Lista_Inclui_Edita_Imprime_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "A01")
        ' K0 is inserted before the screen opens, so the list shows it at row 1 and the included
        ' K2 lands at row 2.
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', 'K0', 'Cargo Antigo', 0)")
        Try
            Dim f = Menu(Of PelmeRa.f76CargoCadastro)(mdi.mnuCadOpc(1))
            Assert.True("K0" = f.grGrade.TextMatrix(1, 0), String.Join("|", Avisos))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodCargo.Text = "K2"
            f.txDenom.Text = "Cargo Dois"
            f.txCodCBO.Text = "12345"
            Botao(f.CRTBAR1, "SALVA")
            Assert.True("Cargo Dois" = CStr(Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa='A01' AND CodCargo='K2'")), String.Join("|", Avisos))
            Assert.Equal("K2", f.grGrade.TextMatrix(2, 0))
            f.grGrade.Row = 2
            ' The double-click loads K2 for edit, so the next SALVA updates it.
            Chama(f, "grGrade_DblClick")
            Assert.Equal("Cargo Dois", f.txDenom.Text)
            f.txDenom.Text = "Cargo Dois Sr"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Cargo Dois Sr", Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa='A01' AND CodCargo='K2'"))
            ' No print window is taken here: the page comes straight from the toolbar button,
            ' naming rccarg and filtering by company A01.
            Botao(f.CRTBAR1, "IMPRIME")
            Dim sPag As String = Pagina()
            Assert.Contains("rccarg", sPag)
            Assert.Contains("{CES_CARGO.CodEmpresa} = 'A01'", sPag)
            ' only enabled positions when the box is ticked
            Executa("UPDATE CES_CARGO SET Habilitado = 1 WHERE CodEmpresa = 'A01' AND CodCargo = 'K0'")
            ' K0 was given Habilitado = 1 by SQL; with the box ticked it drops out and K2 becomes
            ' row 1, so Habilitado = 1 marks a position as not active on this screen.
            f.chkCargosAtivos.Value = 1
            ' The box's click handler is run by name so that the list is rebuilt for the new
            ' value.
            Chama(f, "chkCargosAtivos_Click")
            Assert.Equal("K2", f.grGrade.TextMatrix(1, 0))
            f.chkCargosAtivos.Value = 0
            Chama(f, "chkCargosAtivos_Click")
            Assert.Equal("K0", f.grGrade.TextMatrix(1, 0))

            ' With the box cleared again, row 2 is K2.
            f.grGrade.Row = 2
            Chama(f, "grGrade_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Null(Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa='A01' AND CodCargo='K2'"))
        Finally
            Fecha()
        End Try
    End Sub

    ' A public career (K1), then a public position (K2) of that career with the eSocial frames
    ' filled; both opened again show what was saved.
    <Fact>
    Public Sub J12_Cargos_ESocial_SalvaEMostraDeNovo()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "A01")
        Try
            Dim f = Menu(Of PelmeRa.f76CargoCadastro)(mdi.mnuCadOpc(1))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodCargo.Text = "K1" : f.txDenom.Text = "Carreira Fiscal"
            ' K1 is saved first as a career, so that K2 can refer to it.
            f.chkESindCarreiraPublica.Value = 1
            Botao(f.CRTBAR1, "SALVA")
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodCargo.Text = "K2" : f.txDenom.Text = "Fiscal"
            ' K2 is ticked as a public position and in chkNIntegraESocial, and both boxes are
            ' checked again on reload.
            f.chkESindCargoPublico.Value = 1 : f.chkNIntegraESocial.Value = 1
            ' The second tab is shown before its fields are filled; cmdPLst(2) then opens the pick
            ' list modally and OK takes its selected row, which the reload below shows put K1 in
            ' txCarreira.
            f.SSTab1.Tab = 1
            ' the career from the lookup
            ComModal(Of CRPLst80.fPickList)(Sub(p) Clica(p.cmdOK), Sub() Clica(f.cmdPLst(2)))
            f.txNrLei.Text = "123/2020" : f.txeESDtLei.Text = "15/03/2020"
            ' One option from each of four arrays; the reload checks each one by its index.
            f.opSitCargo(1).Value = True : f.opContagemEsp(2).Value = True
            f.opDedicExcl(0).Value = True : f.opAcumCargo(3).Value = True
            Botao(f.CRTBAR1, "SALVA")

            ' Each double-click reloads a row from the database, so the checks read what was
            ' saved, not what was typed.
            f.grGrade.Row = 1
            Chama(f, "grGrade_DblClick")
            Assert.Equal({1, 0}, {f.chkESindCarreiraPublica.Value, f.chkESindCargoPublico.Value})
            f.grGrade.Row = 2
            Chama(f, "grGrade_DblClick")
            Assert.Equal({0, 1, 1}, {f.chkESindCarreiraPublica.Value, f.chkESindCargoPublico.Value, f.chkNIntegraESocial.Value})
            ' lblCarreira shows the career's name, looked up from K1; the date is read through
            ' FormattedText, with its mask.
            Assert.Equal({"K1", "Carreira Fiscal", "123/2020", "15/03/2020"}, {f.txCarreira.Text, f.lblCarreira.Caption, f.txNrLei.Text, f.txeESDtLei.FormattedText})
            Assert.True(f.opSitCargo(1).Value And f.opContagemEsp(2).Value And f.opDedicExcl(0).Value And f.opAcumCargo(3).Value)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J12_Cargos_ESocial_DataDaLeiInvalida_Mensagem22()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.OK)
        Try
            Dim f = Menu(Of PelmeRa.f76CargoCadastro)(mdi.mnuCadOpc(1))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodCargo.Text = "K3" : f.txDenom.Text = "Cargo K3"
            f.chkESindCarreiraPublica.Value = 1
            f.SSTab1.Tab = 1
            ' The 31st of February is no date; SALVA must stop with that one message and leave
            ' focus on the date box.
            f.txeESDtLei.Text = "31/02/2026"
            Botao(f.CRTBAR1, "SALVA")
            ' Avisos must hold exactly this message, so any other message shown also fails the
            ' check.
            Assert.Equal({"Data inválida."}, Avisos)
            Assert.Same(f.txeESDtLei, f.ActiveControl)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J15_FuncoesGratificadas_Tabela_Valores_Imprime_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        ' Tables and values are cleared by company and person rows by table code, since
        ' GRATIF_PESSOA is filtered on gpsCodTabela.
        Executa("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "A01")
        Executa("DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = ?", "A01")
        Executa("DELETE FROM GRATIF_PESSOA WHERE gpsCodTabela = ?", "GA")
        Try
            Dim f = Menu(Of PelmeRa.f76TabGratificacao)(mdi.mnuCadOpc(6))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodTabela.Text = "GA"
            f.txDenominacao.Text = "Chefias"
            f.txeDataVigencia.Text = "01/03/2026"
            Botao(f.CRTBAR1, "SALVA")
            ' The date typed day first is found stored as 2026-03-01.
            Assert.True("Chefias" = CStr(Valor("SELECT gtfDenominacao FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA' AND gtfDataVigencia='2026-03-01'")), String.Join("|", Avisos))
            ' Clicking the saved row enables cmdGratificacoes, which opens the values window
            ' below.
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            Assert.True(f.cmdGratificacoes.Enabled)

            ComModal(Of PelmeRa.f76TabGratificacaoValores)(Sub(v)
                                                              Botao(v.CRTBAR1, "INCLUI")
                                                              v.txCodGratificacao.Text = "F1"
                                                              v.txDenominacao.Text = "Chefe de setor"
                                                              v.txValor.Text = "150"
                                                              Botao(v.CRTBAR1, "SALVA")
                                                          End Sub, Sub() Clica(f.cmdGratificacoes))
            ' If gives -1 for a missing row, so that case fails on its value.
            Assert.True(150 = CDec(If(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa='A01' AND gvlCodTabela='GA' AND gvlCodGratificacao='F1'"), -1)), String.Join("|", Avisos))

            ' Printing opens a print window, found among the open forms; Single fails unless there
            ' is exactly one.
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabGratificacaoImp)().Single()
            ' Option 1 prints the current table, so the page holds the company filter and GA.
            imp.optOpc(1).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("rctabg", sPag)
            Assert.Contains("{GRATIFICACAO.gtfCodEmpresa} = 'A01'", sPag)
            Assert.Contains("'GA'", sPag)

            ' refused while a person has a function of the table
            Executa("INSERT INTO GRATIF_PESSOA (gpsCodPessoa, gpsCodTabela, gpsDataVigencia, gpsCodGratificacao) VALUES (?, 'GA', '2026-03-01', 'F1')", 990101)
            ' Person 990101 now holds function F1 of GA at the same date; while that row exists,
            ' EXCLUI must leave GA in place.
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.NotNull(Valor("SELECT gtfCodTabela FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA'"))
            Executa("DELETE FROM GRATIF_PESSOA WHERE gpsCodTabela = ?", "GA")
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            ' With no person left, EXCLUI deletes GA and also its values in GRATIF_VALOR.
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Null(Valor("SELECT gtfCodTabela FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA'"))
            Assert.Null(Valor("SELECT gvlCodTabela FROM GRATIF_VALOR WHERE gvlCodEmpresa='A01' AND gvlCodTabela='GA'"))
        Finally
            Fecha()
        End Try
    End Sub

    ' A table just added is shown for edit: its new name is saved over it.
    <Fact>
    Public Sub J15_FuncoesGratificadas_NomeEditadoDepoisDaInclusao_Salva()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Executa("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "A01")
        Try
            Dim f = Menu(Of PelmeRa.f76TabGratificacao)(mdi.mnuCadOpc(6))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodTabela.Text = "GB" : f.txDenominacao.Text = "Chefias" : f.txeDataVigencia.Text = "01/03/2026"
            Botao(f.CRTBAR1, "SALVA")
            ' The second SALVA follows the first directly, with no row click or EDITA, and the
            ' query must then find the new name on GB.
            f.txDenominacao.Text = "Diretorias"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Diretorias", Valor("SELECT gtfDenominacao FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GB'"))
            ' SemAvisos fails if any message was shown along the way.
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub

    ' A table deleted from the screen is audited with its code.
    <Fact>
    Public Sub J15_FuncoesGratificadas_Exclui_AuditaOCodigo()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Executa("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "A01")
        ' GX is the only table of A01, so EXCLUI with no row clicked acts on it.
        Executa("INSERT INTO GRATIFICACAO (gtfCodEmpresa, gtfCodTabela, gtfDataVigencia, gtfDenominacao) VALUES ('A01', 'GX', '2026-03-01', 'Chefias')")
        ' Old audit lines of this kind are removed, so the query finds only the one this delete
        ' writes.
        Executa("DELETE FROM CR_AUDITORIA WHERE texto LIKE 'Tabela Função Gratificada/Exclui/%'")
        Try
            Dim f = Menu(Of PelmeRa.f76TabGratificacao)(mdi.mnuCadOpc(6))
            Botao(f.CRTBAR1, "EXCLUI")
            ' The audit line is the screen's name, the action and then Função: with the table
            ' code.
            Assert.Equal("Tabela Função Gratificada/Exclui/Função: GX", Valor("SELECT texto FROM CR_AUDITORIA WHERE texto LIKE 'Tabela Função Gratificada/Exclui/%'"))
        Finally
            Fecha()
        End Try
    End Sub

    ' Group G1 of company A01 with class C1.
    Private Shared Sub GrupoComClasse()
        ' Links, classes and groups of A01 are emptied before G1 and C1 are added.
        For Each t In {"CES_CLASSE_CARGO", "CES_CLASSE", "CES_GRUPO_ATIVIDADE"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Executa("INSERT INTO CES_GRUPO_ATIVIDADE (CodEmpresa, CodGrupo, Denominacao) VALUES ('A01', 'G1', 'Grupo Um')")
        ' C1 spans 0 to 10 points, with PontosSuperior given as text.
        Executa("INSERT INTO CES_CLASSE (CodEmpresa, CodGrupo, CodClasse, PontosInferior, PontosSuperior) VALUES ('A01', 'G1', 'C1', 0, '10')")
    End Sub

    <Fact>
    Public Sub J13_TabelaSalarial_Tabela_Vigencia_Ativa_Niveis_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        ' Levels, dates and headers of the salary tables of A01 are cleared, levels first.
        For Each t In {"CES_TABSAL_NIVEL", "CES_TABSAL_VIGENCIA", "CES_TABSAL_HEADER"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Try
            Dim f = Menu(Of PelmeRa.f76TabelaSalarial)(mdi.mnuCadOpc(3))
            ' G1 sits at index 1 of the group combo, and its click handler is run to load that
            ' group's tables.
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodTabela.Text = "TS1"
            f.txDenominacao.Text = "Tabela Um"
            Botao(f.CRTBAR1, "SALVA")
            Assert.True("Tabela Um" = CStr(Valor("SELECT Denominacao FROM CES_TABSAL_HEADER WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodTabela='TS1'")), String.Join("|", Avisos))

            ' a date for the table on its empty date node, then activate it
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1").Child)
            ' TABTS1 is table TS1's node and its Child the empty date node; clicking it must
            ' enable the date box.
            Assert.True(f.txeDtVigencia.Enabled)
            f.txeDtVigencia.Text = "01/02/2026"
            ' cmdIncluiVigencia adds the date typed; the query only checks that the row exists,
            ' not yet whether it is active.
            Clica(f.cmdIncluiVigencia)
            Assert.True(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-02-01'") IsNot Nothing, String.Join("|", Avisos))
            ' The node is read and clicked again before cmdAtiva, so Ativa acts on the new date.
            Dim nData = f.tvTabSal.Nodes("TABTS1").Child
            Chama(f, "tvTabSal_NodeClick", nData)
            Clica(f.cmdAtiva)
            Assert.Equal(1, CInt(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-02-01'")))
            ' The active date's node text carries ATIVA, which the loop further down uses to tell
            ' the two dates apart.
            Assert.Contains("ATIVA", f.tvTabSal.Nodes("TABTS1").Child.Text)

            ' print of the current table and date
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1").Child)
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabelaSalarialImp)().Single()
            ' Option 1 prints the current table at the current date.
            imp.optOpc(1).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("rctabs", sPag)
            Assert.Contains("'A01'", sPag)
            Assert.Contains("'TS1'", sPag)
            ' Spaces are dropped first, so Date(2026, 2, 1) matches however the formula spaces its
            ' arguments.
            Assert.Contains("Date(2026,2,1)", sPag.Replace(" ", ""))

            ' levels generated from 1000 with a fixed step of 100
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1").Child)
            ' The levels window is not opened through ComModal: it is found among the open forms
            ' and closed by hand after use.
            Clica(f.cmdNiveis)
            Dim n = Application.OpenForms.OfType(Of PelmeRa.f76TabSalNiveis)().Single()
            Botao(n.CRTBAR1, "INCLUI")
            ' Index 0 is class C1, and its click handler loads that class.
            n.cbClasses.ListIndex = 0
            Chama(n, "cbClasses_Click")
            ' Fixed step (option 0) from 1000, 3 levels, step 100: 1000, 1100 and 1200, so level 3
            ' holds 1200.
            n.txNivel.Text = "1" : n.txValorInicial.Text = "1000" : n.txNroNiveis.Text = "3" : n.txDelta.Text = "100"
            n.optDelta(0).Value = True
            Clica(n.cmdGera)
            Assert.True(1200 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=3"), 0)), String.Join("|", Avisos))

            ' a level typed alone
            Botao(n.CRTBAR1, "INCLUI")
            n.cbClasses.ListIndex = 0
            Chama(n, "cbClasses_Click")
            ' Level 4 is typed with its value and saved alone, with no generation.
            n.txNivel.Text = "4" : n.txValor.Text = "1500"
            Botao(n.CRTBAR1, "SALVA")
            Assert.True(1500 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=4"), 0)), String.Join("|", Avisos))

            ' a percentage step of 5,5% with rounding to whole units (rounding screen, option 1)
            Botao(n.CRTBAR1, "INCLUI")
            ' cmdOpcArred opens the rounding window modally; option 1 is picked and confirmed
            ' before the class and the values are set.
            ComModal(Of PelmeRa.f76Arredondamento)(Sub(r)
                                                      r.optArredon(1).Value = True
                                                      Clica(r.cmdOK)
                                                  End Sub, Sub() Clica(n.cmdOpcArred))
            n.cbClasses.ListIndex = 0
            Chama(n, "cbClasses_Click")
            ' CStr writes 0.055 with the current culture's decimal separator, as a user would type
            ' it.
            n.txNivel.Text = "1" : n.txValorInicial.Text = "1000" : n.txNroNiveis.Text = "3" : n.txDelta.Text = CStr(0.055)
            n.optDelta(1).Value = True
            Clica(n.cmdGera)
            ' Percent step (option 1) of 5.5% from 1000: 1000, 1055 and then 1113.025, rounded to
            ' 1113 at level 3. After this generation the class has no level 4, though one was
            ' typed before.
            Assert.True(1113 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=3"), 0)), String.Join("|", Avisos))
            Assert.Null(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=4"))
            n.Close()

            ' a second, inactive date, typed on the first date's node, is deleted alone
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1").Child)
            Assert.True(f.txeDtVigencia.Enabled)
            ' The new date is typed while the first date's node is current, the date box being
            ' enabled on it.
            f.txeDtVigencia.Text = "01/06/2026"
            Clica(f.cmdIncluiVigencia)
            ' The loop keeps the last child without ATIVA in its text; with two dates, that is the
            ' new, inactive one.
            Dim nova As VBLibrary.VB6Node = Nothing
            For Each nd As VBLibrary.VB6Node In f.tvTabSal.Nodes("TABTS1").Nodes
                If Not nd.Text.Contains("ATIVA") Then nova = nd
            Next
            Chama(f, "tvTabSal_NodeClick", nova)
            ' EXCLUI, the opener, shows the delete window modally; option 1 there removes only the
            ' picked date, and the active one stays.
            ComModal(Of PelmeRa.f76TabSalExclui)(Sub(x)
                                                    x.optExclusao(1).Value = True
                                                    Clica(x.cmdExclui)
                                                End Sub, Sub() Botao(f.CRTBAR1, "EXCLUI"))
            Assert.Null(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-06-01'"))
            Assert.NotNull(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-02-01'"))
        Finally
            ' The rounding picked above stays in CR77Lib.I_ModoArredonda, so it is put back to 0
            ' for later tests.
            CR77Lib.I_ModoArredonda = 0
            Fecha()
        End Try
    End Sub

    ' The tables' page carries the company name and the kind of step, each in its own formula.
    <Fact>
    Public Sub J13_TabelaSalarial_Imprime_NomeDaEmpresaETipoDeStep()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Try
            GrupoComClasse()
            Dim f = Menu(Of PelmeRa.f76TabelaSalarial)(mdi.mnuCadOpc(3))
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            Botao(f.CRTBAR1, "IMPRIME")
            ' The print window is printed at once, with whatever option it opens with.
            Botao(Application.OpenForms.OfType(Of PelmeRa.f76TabelaSalarialImp)().Single().CRTBAR1, "IMPRIME")
            Dim sPag As String = Pagina()
            ' Each piece is its own formula on the page: the company's name as given to Inicia,
            ' and then the step kind.
            Assert.Contains("NomEmpr= 'Empresa Cadastros'", sPag)
            Assert.Contains("TipoStep= 'Fixo'", sPag)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J14_TabReferencia_Tabela_Vigencia_Ativa_Niveis_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        ' Levels, dates, headers and parameters of the reference tables of A01 are cleared.
        For Each t In {"CES_TABREF_NIVEL", "CES_TABREF_VIGENCIA", "CES_TABREF_HEADER", "CES_TABREF_PARAMETRO"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Try
            Dim f = Menu(Of PelmeRa.f76TabReferencia)(mdi.mnuCadOpc(4))
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodTabela.Text = "TR1"
            f.txDenominacao.Text = "Referencia Um"
            ' the number of levels per class must be odd
            f.txNroNiveis.Text = "4"
            Botao(f.CRTBAR1, "SALVA")
            ' With 4, no header row is written; 3 is then saved.
            Assert.Null(Valor("SELECT Denominacao FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
            f.txNroNiveis.Text = "3"
            Botao(f.CRTBAR1, "SALVA")
            Assert.True(3 = CInt(If(Valor("SELECT NroNiveisPorClasse FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodTabela='TR1'"), 0)), String.Join("|", Avisos))

            ' a date for the table on its empty date node, then activate it
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            Assert.True(f.txeDtVigencia.Enabled)
            f.txeDtVigencia.Text = "01/02/2026"
            Clica(f.cmdIncluiVigencia)
            ' The date node is clicked again before cmdAtiva, so the new date is the one
            ' activated.
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            Clica(f.cmdAtiva)
            Assert.True(1 = CInt(If(Valor("SELECT Ativa FROM CES_TABREF_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TR1' AND DataVigencia='2026-02-01'"), 0)), String.Join("|", Avisos))

            ' print of the current table and date
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            Botao(f.CRTBAR1, "IMPRIME")
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabReferenciaImp)().Single()
            imp.optOpc(1).Value = True
            Botao(imp.CRTBAR1, "IMPRIME")
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("rctbrf", sPag)
            Assert.Contains("'A01'", sPag)
            Assert.Contains("'TR1'", sPag)
            Assert.Contains("Date(2026,2,1)", sPag.Replace(" ", ""))

            ' a level typed for class C1; RTG parameters: defaults made for the 3 levels, the first one changed
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            ' Two windows are nested: the parameters window opens modally inside the levels
            ' window, which is itself modal over the table screen, so each opener runs inside its
            ' parent's action.
            ComModal(Of PelmeRa.f76TabRefNiveisNv)(
                Sub(n)
                    Botao(n.CRTBAR1, "INCLUI")
                    n.cbClasses.ListIndex = 0
                    Chama(n, "cbClasses_Click")
                    ' Level 1 of C1 at 2500, with step 0.
                    n.txNivel.Text = "1" : n.txValor.Text = "2500" : n.txDelta.Text = "0"
                    Botao(n.CRTBAR1, "SALVA")
                    ComModal(Of PelmeRa.f76TabRefParametros)(
                        Sub(pr)
                            ' Row 1 of the parameters grid is parameter 1; its percentage becomes
                            ' 10.
                            pr.grCot.Row = 1
                            Chama(pr, "grCot_Click")
                            pr.txValor.Text = "10"
                            Botao(pr.CRTBAR1, "SALVA")
                        End Sub, Sub() Clica(n.cmdParametros))
                End Sub, Sub() Clica(f.cmdNiveis))
            Assert.True(2500 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TR1' AND CodClasse='C1' AND NroNivel=1"), 0)), String.Join("|", Avisos))
            Assert.Equal(3, CInt(Valor("SELECT COUNT(*) FROM CES_TABREF_PARAMETRO WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodTabela='TR1'")))
            Assert.True(10 = CDbl(If(Valor("SELECT Percentual FROM CES_TABREF_PARAMETRO WHERE CodEmpresa='A01' AND CodTabela='TR1' AND nroParametro=1"), 0)), String.Join("|", Avisos))

            ' the whole table goes
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1"))
            ' The table's own node was clicked, not a date, so EXCLUI removes the header together
            ' with its dates and levels.
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Null(Valor("SELECT CodTabela FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
            Assert.Null(Valor("SELECT CodTabela FROM CES_TABREF_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
            Assert.Null(Valor("SELECT CodTabela FROM CES_TABREF_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
        Finally
            Fecha()
        End Try
    End Sub

    ' RTG generation of 5 levels from 2000 with only 3 parameters (90, 100, 110): levels 1-3 take
    ' 1800, 2000, 2200; no level is made for the missing parameters 4 and 5.
    <Fact>
    Public Sub J14_TabReferencia_Niveis_RTG_com_menos_parametros()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        For Each t In {"CES_TABREF_NIVEL", "CES_TABREF_VIGENCIA", "CES_TABREF_HEADER", "CES_TABREF_PARAMETRO"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        ' TR2 holds 3 levels per class, and its date is already active.
        Executa("INSERT INTO CES_TABREF_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES ('A01', 'G1', 'TR2', 'Referencia Dois', 3)")
        Executa("INSERT INTO CES_TABREF_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'A01', 'G1', 'TR2', '2026-02-01')")
        Executa("INSERT INTO CES_TABREF_PARAMETRO (CodEmpresa, CodGrupo, CodTabela, nroParametro, Percentual) VALUES ('A01', 'G1', 'TR2', 1, 90), ('A01', 'G1', 'TR2', 2, 100), ('A01', 'G1', 'TR2', 3, 110)")
        Try
            Dim f = Menu(Of PelmeRa.f76TabReferencia)(mdi.mnuCadOpc(4))
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR2").Child)
            ComModal(Of PelmeRa.f76TabRefNiveisNv)(
                Sub(n)
                    Botao(n.CRTBAR1, "INCLUI")
                    n.cbClasses.ListIndex = 0
                    Chama(n, "cbClasses_Click")
                    ' Option 2 is RTG: each level is the start value times its parameter's
                    ' percentage, 2000 × 90% for level 1.
                    n.optDelta(2).Value = True
                    ' Five levels are asked for, two more than there are parameters.
                    n.txValorInicial.Text = "2000" : n.txNroNiveis.Text = "5"
                    Clica(n.cmdGera)
                End Sub, Sub() Clica(f.cmdNiveis))
            ' The level number is the query's parameter.
            Dim sNivel As String = "SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TR2' AND CodClasse='C1' AND NroNivel=?"
            Assert.True(1800 = CDbl(If(Valor(sNivel, 1), 0)), String.Join("|", Avisos))
            Assert.True(2200 = CDbl(If(Valor(sNivel, 3), 0)), String.Join("|", Avisos))
            Assert.Null(Valor(sNivel, 4))
        Finally
            Fecha()
        End Try
    End Sub

    ' Include started, then an existing table and an existing level picked: their edits are saved.
    <Fact>
    Public Sub J14_TabReferencia_Inclui_e_depois_edita_existente()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        For Each t In {"CES_TABREF_NIVEL", "CES_TABREF_VIGENCIA", "CES_TABREF_HEADER", "CES_TABREF_PARAMETRO"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Executa("INSERT INTO CES_TABREF_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, NroNiveisPorClasse) VALUES ('A01', 'G1', 'TR3', 'Referencia Tres', 3)")
        Executa("INSERT INTO CES_TABREF_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'A01', 'G1', 'TR3', '2026-02-01')")
        ' Level 1 of C1 at 1000 already exists, so the levels grid has a row to pick.
        Executa("INSERT INTO CES_TABREF_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, TipoDelta, ValorDelta, ValorNivel) VALUES ('A01', 'G1', 'TR3', '2026-02-01', 'C1', 1, 1, 0, 1000)")
        Try
            Dim f = Menu(Of PelmeRa.f76TabReferencia)(mdi.mnuCadOpc(4))
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            ' INCLUI is pressed before the existing node is clicked; the query passes only if
            ' TR3's own header was updated.
            Botao(f.CRTBAR1, "INCLUI")
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR3"))
            f.txDenominacao.Text = "Referencia Alterada"
            Botao(f.CRTBAR1, "SALVA")
            Assert.True("Referencia Alterada" = CStr(Valor("SELECT Denominacao FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodTabela='TR3'")), String.Join("|", Avisos))

            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR3").Child)
            ComModal(Of PelmeRa.f76TabRefNiveisNv)(
                Sub(n)
                    Botao(n.CRTBAR1, "INCLUI")
                    ' Row 1 of the levels grid is the existing level 1, and its value becomes
                    ' 1500.
                    n.grCot.Row = 1
                    Chama(n, "grCot_Click")
                    n.txValor.Text = "1500"
                    Botao(n.CRTBAR1, "SALVA")
                    ' CANCELA is pressed through the toolbar's own method after the save; the
                    ' value checked is the one saved before it.
                    n.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CANCELA)
                End Sub, Sub() Clica(f.cmdNiveis))
            Assert.True(1500 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TR3' AND CodClasse='C1' AND NroNivel=1"), 0)), String.Join("|", Avisos))
        Finally
            Fecha()
        End Try
    End Sub

    ' Requester 990171 and employees 990172 and 990174 in position pCargo, the only position of company A01.
    Private Shared Sub Pessoas(ByVal pCargo As String)
        ' Requests naming these people as employees are removed first.
        Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado IN (990171, 990172, 990174)")
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "A01")
        ' After this, pCargo is the only position of A01.
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', ?, 'Analista', 0)", pCargo)
        ' Each entry holds a table and its key column, so one DELETE per table covers all three
        ' codes.
        For Each t In {"MATRICULA_EXTERNA WHERE mteCodPessoa", "PESSOA_PESS WHERE pesCodPessoa", "PESSOA_FIS_FUNC WHERE pffCodPessoa"}
            Executa("DELETE FROM " & t & " IN (990171, 990172, 990174)")
        Next
        ' Only the two employees get a job row, with position pCargo, level 0 and salary 3000; the
        ' requester has none.
        Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffNivelSalarial, pffValorSalario) VALUES (990172, ?, 0, 3000), (990174, ?, 0, 3000)", pCargo, pCargo)
        For Each c In {990171, 990172, 990174}
            ' Each person's external number is the code less 990000 (171, 172, 174), in branch 1,
            ' not a candidate.
            Executa("INSERT INTO MATRICULA_EXTERNA (mteCodPessoa, mteCodEmpresa, mteCandidato, mteNroMatrExterno, mteNroFilial, mteNomeExtenso) VALUES (?, 'A01', 0, ?, 1, ?)", c, c - 990000, "Pessoa " & c)
            Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesMatrExterna) VALUES (?, ?, ?)", c, "Pessoa " & c, c - 990000)
        Next
    End Sub

    <Fact>
    Public Sub J17_SolicAltSalarial_Inclui_Filtra_Edita_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        ' Class links of A01 are removed, so K7 is in no class; the salary box is then expected to
        ' be visible for typing.
        Executa("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = ?", "A01")
        Pessoas("K7")
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            Botao(f.CRTBAR1, "INCLUI")
            ' CRMATR1 takes the requester and CRMATR2 the employee; setting the employee fills
            ' txCargo with the position K7.
            f.CRMATR1.CR_SetPessoa(990171)
            f.CRMATR2.CR_SetPessoa(990172)
            Assert.True("K7" = f.txCargo.Text, String.Join("|", Avisos))
            Assert.True(f.txSalario.Visible)
            f.txSalario.Text = "3500"
            f.txObservacao.Text = "Promocao"
            Botao(f.CRTBAR1, "SALVA")
            ' sasSituacao 0 is the state the new request must have.
            Assert.True(3500 = CDbl(If(Valor("SELECT sasSalario FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitante = 990171 AND sasCodRequisitado = 990172 AND sasSituacao = 0"), 0)), String.Join("|", Avisos))

            ' open requests listed; a start date after the end date is refused
            f.cbSelSituacao.ListIndex = 0
            ' Status index 0 lists open requests; column 5 of the grid holds the requester.
            Clica(f.cmdBusca)
            Assert.Equal("990171", f.grGrid.TextMatrix(1, 5))
            ' A start date after the end date: Avisos is cleared first, so exactly one message is
            ' counted.
            f.mskDataIni(0).Text = "01/02/2026" : f.mskDataFim(0).Text = "01/01/2026"
            Avisos.Clear()
            Clica(f.cmdBusca)
            Assert.Single(Avisos)
            ' The dates are emptied so later searches are not limited by them.
            f.mskDataIni(0).Text = "" : f.mskDataFim(0).Text = ""

            ' the salary typed with the note changed (the note's change turns Save on)
            f.grGrid.Row = 1 : f.grGrid.RowSel = 1
            ' Row and RowSel both point at row 1, as a user's click selects it.
            Chama(f, "grGrid_Click")
            Botao(f.CRTBAR1, "EDITA")
            f.txSalario.Text = "3600"
            f.txObservacao.Text = "Promocao revista"
            Botao(f.CRTBAR1, "SALVA")
            Assert.True(3600 = CDbl(If(Valor("SELECT sasSalario FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitante = 990171 AND sasCodRequisitado = 990172"), 0)), String.Join("|", Avisos))

            ' The list is searched again before the row is picked for delete.
            Clica(f.cmdBusca)
            f.grGrid.Row = 1 : f.grGrid.RowSel = 1
            Chama(f, "grGrid_Click")
            Botao(f.CRTBAR1, "EXCLUI")
            Assert.Null(Valor("SELECT sasSalario FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitante = 990171 AND sasCodRequisitado = 990172"))
        Finally
            Fecha()
        End Try
    End Sub

    ' The employee's position K8 is in class C1 of group G1, whose active table has levels 1 (2000,00)
    ' and 5 (2600,00): the level picked is saved, at insert and at edit, with its value.
    <Fact>
    Public Sub J17_SolicAltSalarial_NivelEscolhido_SalvoNaInclusaoENaEdicao()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        NiveisK8()
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            Botao(f.CRTBAR1, "INCLUI")
            f.CRMATR1.CR_SetPessoa(990171)
            f.CRMATR2.CR_SetPessoa(990172)
            ' Index 2 of cbNiveis is level 5 at 2600,00; the save stores the level number and the
            ' value, read back joined as 5-2600.00.
            f.cbNiveis.ListIndex = 2
            Botao(f.CRTBAR1, "SALVA")
            Dim sSql As String = "SELECT CONCAT(sasNroNivel, '-', sasSalario) FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990172"
            Assert.Equal("5-2600.00", Valor(sSql))

            Clica(f.cmdBusca)
            f.grGrid.Row = 1 : f.grGrid.RowSel = 1
            Chama(f, "grGrid_Click")
            Botao(f.CRTBAR1, "EDITA")
            ' Index 1 is level 1 at 2000,00, and the note changes as well.
            f.cbNiveis.ListIndex = 1
            f.txObservacao.Text = "Nivel 1"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("1-2000.00", Valor(sSql))
        Finally
            ' The request is removed in Finally, so a failed check leaves no row behind.
            Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990172")
            Fecha()
        End Try
    End Sub

    ' The employees of Pessoas in position K8, in class C1 of group G1, whose active table has levels 1 (2000,00)
    ' and 5 (2600,00).
    Private Shared Sub NiveisK8()
        ' Order matters: Pessoas runs last, since it empties CES_CARGO of A01 and inserts K8 as
        ' its only position.
        GrupoComClasse()
        For Each t In {"CES_TABSAL_NIVEL", "CES_TABSAL_VIGENCIA", "CES_TABSAL_HEADER"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        ' Position K8 is put in class C1 of G1.
        Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('A01', 'G1', 'C1', 'K8')")
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao) VALUES ('A01', 'G1', 'TS8', 'Tabela')")
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES ('A01', 'G1', 'TS8', '2020-01-01', 1)")
        Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('A01', 'G1', 'TS8', '2020-01-01', 'C1', 1, 2000), ('A01', 'G1', 'TS8', '2020-01-01', 'C1', 5, 2600)")
        Pessoas("K8")
    End Sub

    ' Inclui and Salvar: a request of requester 990171 for employee pCodigo with the salary typed, or,
    ' when pSalario is Nothing, with level 05 picked from the table.
    Private Shared Sub NovaSolicitacao(ByVal f As PelmeRa.f77CadSolicAltSalarial, ByVal pCodigo As Integer, ByVal pSalario As String)
        Botao(f.CRTBAR1, "INCLUI")
        f.CRMATR1.CR_SetPessoa(990171)
        f.CRMATR2.CR_SetPessoa(pCodigo)
        ' Either the level combo or the salary box is filled, never both.
        If pSalario Is Nothing Then f.cbNiveis.ListIndex = 2 Else f.txSalario.Text = pSalario
        Botao(f.CRTBAR1, "SALVA")
    End Sub

    ' The user's click on the list's row of employee pCodigo.
    Private Shared Sub ClicaLinha(ByVal f As PelmeRa.f77CadSolicAltSalarial, ByVal pCodigo As Integer)
        ' Column 6 holds the employee; when several rows match, the last one wins, and the click
        ' still runs if none matches, on whatever row is current.
        For i As Integer = 1 To f.grGrid.Rows - 1
            If f.grGrid.TextMatrix(i, 6) = CStr(pCodigo) Then f.grGrid.Row = i : f.grGrid.RowSel = i
        Next
        Chama(f, "grGrid_Click")
    End Sub

    ' Two requests of requester 990171, for employees 990172 and 990174: the second one's row edited
    ' shows and saves the second request; the saves are audited as Inclui, then Edita.
    <Fact>
    Public Sub J17_SolicAltSalarial_SegundaLinhaEditada_SalvaASegunda()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Executa("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = ?", "A01")
        Pessoas("K7")
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            NovaSolicitacao(f, 990172, "3500")
            NovaSolicitacao(f, 990174, "3600")
            ' The newest audit line, by id, names the action of the last save.
            Dim sAudit As String = "SELECT texto FROM CR_AUDITORIA ORDER BY id DESC LIMIT 1"
            Assert.StartsWith("Solicitação de Alt. Salarial/Inclui/", CStr(Valor(sAudit)))
            ClicaLinha(f, 990174)
            Botao(f.CRTBAR1, "EDITA")
            ' CR_oCodPessoa shows that the edit loaded the second request's employee, not the
            ' first.
            Assert.Equal(990174, f.CRMATR2.CR_oCodPessoa)
            f.txSalario.Text = "3700"
            f.txObservacao.Text = "Revista"
            Botao(f.CRTBAR1, "SALVA")
            ' Salaries in employee order: 990172 keeps 3500.00 and 990174 now holds 3700.00.
            Assert.Equal("3500.00|3700.00", Valor("SELECT GROUP_CONCAT(sasSalario ORDER BY sasCodRequisitado SEPARATOR '|') FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado IN (990172, 990174)"))
            Assert.StartsWith("Solicitação de Alt. Salarial/Edita/", CStr(Valor(sAudit)))
        Finally
            Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado IN (990172, 990174)")
            Fecha()
        End Try
    End Sub

    ' A request with level 05 saved, then one for employee 990174, whose position K7 has no salary
    ' table: the salary typed is saved with no level.
    <Fact>
    Public Sub J17_SolicAltSalarial_SalarioDigitado_SalvoSemNivel()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        NiveisK8()
        ' K7 is added after NiveisK8, whose Pessoas left K8 as the only position, and 990174 moves
        ' to it, so this employee's position has no class and no table.
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', 'K7', 'Auxiliar', 0)")
        Executa("UPDATE PESSOA_FIS_FUNC SET pffCodCargo = 'K7' WHERE pffCodPessoa = 990174")
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            NovaSolicitacao(f, 990172, Nothing)
            NovaSolicitacao(f, 990174, "3400")
            ' Level 0, joined with the typed salary.
            Assert.Equal("0-3400.00", Valor("SELECT CONCAT(sasNroNivel, '-', sasSalario) FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990174"))
        Finally
            Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado IN (990172, 990174)")
            Fecha()
        End Try
    End Sub

    ' A request with level 05 edited: picking level 01, and nothing else, turns Salvar on.
    <Fact>
    Public Sub J17_SolicAltSalarial_SoNivelTrocado_LigaSalvar()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        NiveisK8()
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            NovaSolicitacao(f, 990172, Nothing)
            ClicaLinha(f, 990172)
            Botao(f.CRTBAR1, "EDITA")
            ' Only the level changes; no box is touched before SALVA.
            f.cbNiveis.ListIndex = 1
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("1-2000.00", Valor("SELECT CONCAT(sasNroNivel, '-', sasSalario) FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990172"))
        Finally
            Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990172")
            Fecha()
        End Try
    End Sub

    ' The filter's end date typed, then typed again, stays in the box: the box puts its mask on at
    ' each change.
    <Fact>
    Public Sub J17_SolicAltSalarial_DataFimDigitada_Fica()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            f.mskDataIni(0).Text = "01/01/2026"
            ' An end date before the start date is typed first, then replaced.
            f.mskDataFim(0).Text = "31/12/2025"
            f.mskDataFim(0).Text = "31/12/2026"
            ' FormattedText, with the mask, keeps the second value.
            Assert.Equal("31/12/2026", f.mskDataFim(0).FormattedText)
            Clica(f.cmdBusca)
            ' With the dates now in order, the search must show no message.
            SemAvisos()
        Finally
            Fecha()
        End Try
    End Sub

    ' A request without approver edited after passing through the approver's empty date: it is saved.
    <Fact>
    Public Sub J17_SolicAltSalarial_DataDoAprovadorVaziaComFoco_Salva()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        Pessoas("K7")
        ' The request is inserted with no approver data at all.
        Executa("INSERT INTO SOLIC_ALTERACAO_SALARIO (sasCodRequisitante, sasCodRequisitado, sasDataRequisicao, sasSituacao, sasSalario, sasCodCargo) VALUES (990171, 990172, '2026-12-01', 0, 3500, 'K7')")
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9))
            f.cbSelSituacao.ListIndex = 0
            Clica(f.cmdBusca)
            f.grGrid.Row = 1 : f.grGrid.RowSel = 1
            Chama(f, "grGrid_Click")
            Botao(f.CRTBAR1, "EDITA")
            ' Focus returns True when the control takes focus: the approver's empty date box takes
            ' it, then the note box does, and leaving the empty date box must not block the save.
            Assert.True(f.txeDataAcaoAprovador.Focus())
            Assert.True(f.txObservacao.Focus())
            f.txObservacao.Text = "Revista"
            Botao(f.CRTBAR1, "SALVA")
            SemAvisos()
            Assert.Equal("Revista", Valor("SELECT sasObservacao1 FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990172"))
        Finally
            Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990172")
            Fecha()
        End Try
    End Sub

    ' The list opened as a program opens it, through Exibe: each status combo holds its items once.
    <Fact>
    Public Sub J17_SolicAltSalarial_AbertaPorExibe_SituacoesUmaVez()
        Inicia(MsgBoxResult.Yes)
        Try
            ' My.Forms gives the form's default instance, on which Exibe is called as a program
            ' would call it.
            Dim f = PelmeRa.My.Forms.f77CadSolicAltSalarial
            f.Exibe(False, 0)
            ' A second fill of the combos would double these counts of 3 and 4.
            Assert.Equal(3, f.cbSituacao.ListCount)
            Assert.Equal(4, f.cbSelSituacao.ListCount)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J17_EscolhaDaEmpresa_OferecePedidosAbertos()
        ' Conecta comes first so the request can be inserted before Inicia runs.
        Conecta()
        Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990173")
        ' An open request, with sasSituacao 0, for employee 990173.
        Executa("INSERT INTO SOLIC_ALTERACAO_SALARIO (sasCodRequisitante, sasCodRequisitado, sasDataRequisicao, sasSituacao, sasSalario) VALUES (990171, 990173, '2026-12-01', 0, 10)")
        Try
            ' the company picked again, as at the start (whose messages Inicia clears)
            Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
            ' Inicia clears the messages of its own start, so the company combo's click is run
            ' again to repeat the check.
            Chama(mdi, "cbEmpresa_Click")
            Assert.Contains(Avisos, Function(a) a.StartsWith("Existem solicitações de alteração salarial!"))
            ' Single fails if the click opened more than one list.
            Dim f = Application.OpenForms.OfType(Of PelmeRa.f77CadSolicAltSalarial)().Single()
            Dim achou As Boolean = False
            ' Column 6 holds the employee code.
            For i As Integer = 1 To f.grGrid.Rows - 1
                If f.grGrid.TextMatrix(i, 6) = "990173" Then achou = True
            Next
            Assert.True(achou)
            ' the menu then shows that same list, not a second one
            Assert.Same(f, Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi.mnuCadOpc(9)))
            Assert.Single(Application.OpenForms.OfType(Of PelmeRa.f77CadSolicAltSalarial)())
        Finally
            Executa("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990173")
            Fecha()
        End Try
    End Sub
End Class
