' The suite's own controls on the program's screens: the toolbar on f76Grupos (J11), the pick list on
' f76GrupoCargos and the employee selector on f77HistoricoSalarial (J22).
Public Class ControlsTests

    ' The group's row picked in f76Grupos' grid, as the user clicks it.
    Private Shared Sub EscolheGrupo(ByVal f As PelmeRa.f76Grupos, ByVal sCodGrupo As String)
        ' Row 0 is skipped. If several rows match, the last one becomes the current row.
        For r As Integer = 1 To f.grGrade.Rows - 1
            If f.grGrade.TextMatrix(r, 0) = sCodGrupo Then f.grGrade.Row = r
        Next
        ' With column 0 current, Text reads the code cell, so the assertion proves the group's row
        ' was found.
        f.grGrade.Col = 0
        Assert.Equal(sCodGrupo, f.grGrade.Text)
        ' The grid click has no button, so the handler is invoked through reflection as a user's
        ' click would fire it.
        Chama(f, "grGrade_Click")
    End Sub

    <Fact>
    Public Sub Grupos_BarraInclui_Salva_Exclui()
        ' Message boxes are answered Yes, so Exclui's confirmation below goes ahead.
        Dim mdi As PelmeRa.MDICSB = Inicia("T01", "Empresa Teste", "ACTRL", MsgBoxResult.Yes)
        ' Removes a GT9 row left by an earlier run, so INCLUI and SALVA create it fresh.
        Executa("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT9")
        Try
            Dim f = Menu(Of PelmeRa.f76Grupos)(mdi.mnuCadOpc(0))
            Assert.True(BotaoAtivo(f.CRTBAR1, "INCLUI"))
            Assert.False(BotaoAtivo(f.CRTBAR1, "SALVA"))

            Botao(f.CRTBAR1, "INCLUI")
            Assert.True(f.txCodGrupo.Enabled)
            Assert.True(BotaoAtivo(f.CRTBAR1, "SALVA"))
            Assert.False(BotaoAtivo(f.CRTBAR1, "INCLUI"))
            f.txCodGrupo.Text = "GT9"
            f.txDenom.Text = "Grupo de teste"
            Botao(f.CRTBAR1, "SALVA")
            Assert.Equal("Grupo de teste", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT9"))
            ' The grid shows the row saved: painted, it holds more than one colour.
            Using bmp As New System.Drawing.Bitmap(f.grGrade.Size.Width, f.grGrade.Size.Height)
                ' An empty or unpainted grid would draw a single colour. The saved row adds text
                ' and lines, so more than one ARGB value is expected.
                f.grGrade.DrawToBitmap(bmp, New System.Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))
                Dim cores As New HashSet(Of Integer)
                For x As Integer = 0 To bmp.Width - 1
                    For y As Integer = 0 To bmp.Height - 1
                        cores.Add(bmp.GetPixel(x, y).ToArgb())
                    Next
                Next
                Assert.True(cores.Count > 1, "a grade ficou de uma cor só")
            End Using
            ' Saving cancels the edit: the bar is back to its idle state.
            Assert.False(BotaoAtivo(f.CRTBAR1, "SALVA"))

            ' Picking the row in the grid enables Exclui; Exclui asks before deleting.
            EscolheGrupo(f, "GT9")
            Assert.True(BotaoAtivo(f.CRTBAR1, "EXCLUI"))
            Botao(f.CRTBAR1, "EXCLUI")
            ' Exactly one message box is expected: the confirmation, answered Yes, after which the
            ' row is gone.
            Assert.Single(Avisos)
            Assert.Null(Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT9"))
        Finally
            ' Closing in Finally also gives the message boxes back when an assertion fails midway.
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub GrupoCargos_PickList_ListaCargosEDevolveOEscolhido()
        Dim mdi As PelmeRa.MDICSB = Inicia("T01", "Empresa Teste", "ACTRL", MsgBoxResult.Yes)
        Executa("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT8")
        ' All T01 positions are removed, so the pick list can hold only the three inserted here.
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "T01")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES (?, ?, ?, 0)", "T01", "901", "Analista")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES (?, ?, ?, 0)", "T01", "902", "Gerente")
        ' Position 903 has Habilitado 1, so it is expected to be left out of the list.
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES (?, ?, ?, 1)", "T01", "903", "Extinto")
        Dim aListados As New List(Of String)
        Dim sCargo As String = "", sDenom As String = ""
        Try
            ' The group's positions screen opens from the group picked in Grupos de Atividades.
            Dim f = Menu(Of PelmeRa.f76Grupos)(mdi.mnuCadOpc(0))
            Botao(f.CRTBAR1, "INCLUI")
            f.txCodGrupo.Text = "GT8"
            f.txDenom.Text = "Grupo da lista"
            Botao(f.CRTBAR1, "SALVA")
            EscolheGrupo(f, "GT8")
            ' The outer ComModal answers the f76GrupoCargos window opened by cmdCargos. The pick
            ' list is answered by a nested ComModal, whose snapshot already holds g, so g is not
            ' noted in Avisos.
            ComModal(Of PelmeRa.f76GrupoCargos)(
                Sub(g)
                    ' The position is picked while including a class-position link.
                    Botao(g.CRTBAR1, "INCLUI")
                    ' The listed codes are recorded before the search. Alphabetical order with
                    ' "Ger" typed, then OK, should return position 902, Gerente.
                    ComModal(Of CRPLst80.fPickList)(Sub(pl)
                                                        For Each it As ListViewItem In pl.lvLista.Items
                                                            aListados.Add(it.Text)
                                                        Next
                                                        pl.opAlfa.Checked = True
                                                        pl.txLocaliza.Text = "Ger"
                                                        Clica(pl.cmdOK)
                                                    End Sub, Sub() Clica(g.cmdPlist))
                    ' The labels are read before CANCELA and SAI close the window, so the pick is
                    ' seen without saving a link.
                    sCargo = g.lblCargo.Text : sDenom = g.lblCargoDenom.Text
                    Botao(g.CRTBAR1, "CANCELA")
                    Botao(g.CRTBAR1, "SAI")
                End Sub, Sub() Clica(f.cmdCargos))
            ' Only enabled positions (Habilitado=0) are offered.
            Assert.Equal({"901", "902"}, aListados.ToArray())
            Assert.Equal("902", sCargo)
            Assert.Equal("Gerente", sDenom)
        Finally
            ' The group is deleted in Finally, because this test saves GT8 through the screen.
            Executa("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT8")
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub HistoricoSalarial_SeletorAchaPessoaPelaMatricula()
        Dim mdi As PelmeRa.MDICSB = Inicia("T01", "Empresa Teste", "ACTRL", MsgBoxResult.Ok)
        ' Person 97701 gets matrícula 7701 in branch 2 of T01, after any earlier copy is removed.
        Executa("DELETE FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteNroMatrExterno = ?", "T01", 7701)
        Executa("DELETE FROM PESSOA_PESS WHERE pesCodPessoa = ?", 97701)
        Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso) VALUES (?, ?)", 97701, "Maria Teste")
        Executa("INSERT INTO MATRICULA_EXTERNA (mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteCandidato, mteUltSituacao) VALUES (?, ?, ?, ?, 0, '1')",
                97701, "T01", 2, 7701)
        Try
            Dim f = Menu(Of PelmeRa.f77HistoricoSalarial)(mdi.mnuSalOpc(7))
            Dim tx As TextBox = f.CRMATR1.txMatricula

            tx.Text = "7799"
            ' Character 13 (Enter) in the matrícula box triggers the lookup. 7799 has no row, so
            ' the code stays 0 and the tabs stay disabled.
            Chama(f.CRMATR1, "txMatricula_KeyPress", tx, New KeyPressEventArgs(ChrW(13)))
            Assert.Equal(0, f.CRMATR1.CR_oCodPessoa)
            Assert.False(f.SSTab1.Enabled)

            tx.Text = "7701"
            ' 7701 resolves to person 97701, branch 2 and the name stored in PESSOA_PESS.
            Chama(f.CRMATR1, "txMatricula_KeyPress", tx, New KeyPressEventArgs(ChrW(13)))
            Assert.Equal(97701, f.CRMATR1.CR_oCodPessoa)
            Assert.Equal(2, CInt(f.CRMATR1.CR_oNroFilial))
            Assert.Equal("Maria Teste", f.CRMATR1.CR_oNomePessoa)
            ' The screen takes the person: its tabs open for the history.
            Assert.True(f.SSTab1.Enabled)
        Finally
            Fecha()
        End Try
    End Sub
End Class
