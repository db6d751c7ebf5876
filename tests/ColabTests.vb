' J35 Colaboradores por Faixa de Referência (f76ColabFaxSalImpNv): the print fills CES_FAIXAS_RTG.
Public Class ColabTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Fecha()
    End Sub

    ' Company T35: class CL1 with levels 1000/2000/3000 on 220 h; person 990351 earns 2500,
    ' person 990352 earns 900.
    Private Shared Function Dados() As PelmeRa.MDICSB
        ' Starts the program as company T35 with every message box answered OK, so the setup below
        ' and the screen it returns share one open connection.
        Dados = Inicia("T35", "Empresa T35", "ADMT35", MsgBoxResult.Ok)
        ' Each entry ends with its table's company column, so appending " = ?" with T35 turns it
        ' into a complete delete. This clears leftovers from earlier runs before the fixed rows
        ' are inserted again.
        For Each t As String In {"CES_FAIXAS_RTG WHERE CodEmpresa", "CES_CLASSE_CARGO WHERE CodEmpresa", "CES_TABREF_HEADER WHERE CodEmpresa",
                                 "CES_TABREF_VIGENCIA WHERE CodEmpresa", "CES_TABREF_NIVEL WHERE CodEmpresa", "RGL_HORARIO WHERE CodEmpresa",
                                 "RGL_GRUPO_HORARIO WHERE CodEmpresa", "MATRICULA_EXTERNA WHERE mteCodEmpresa"}
            Executa("DELETE FROM " & t & " = ?", "T35")
        Next
        Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('T35', 'G1', 'CL1', 'CG1')")
        Executa("INSERT INTO CES_TABREF_HEADER (CodEmpresa, CodGrupo, CodTabela, NroNiveisPorClasse) VALUES ('T35', 'G1', 'TB1', 3)")
        Executa("INSERT INTO CES_TABREF_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'T35', 'G1', 'TB1', '2026-01-01')")
        ' Levels 1 to 3 of class CL1 get values n * 1000, giving 1000, 2000 and 3000 under
        ' vigência 2026-01-01.
        For n As Integer = 1 To 3
            Executa("INSERT INTO CES_TABREF_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('T35', 'G1', 'TB1', '2026-01-01', 'CL1', ?, ?)", n, n * 1000.0)
        Next
        ' Schedule code '35' belongs to group GH1, whose monthly hours are 220. Each person's
        ' pffCodHorario 35 points here.
        Executa("INSERT INTO RGL_HORARIO (CodEmpresa, CodGrupo, CodHorario) VALUES ('T35', 'GH1', '35')")
        Executa("INSERT INTO RGL_GRUPO_HORARIO (ChMensal, CodEmpresa, CodGrupo) VALUES (220, 'T35', 'GH1')")
        ' Each pair is a person code and a salary: 2500 lies between levels 2 and 3, and 900 lies
        ' below level 1.
        For Each p As Object() In {New Object() {990351, 2500.0}, New Object() {990352, 900.0}}
            ' The person's three rows are deleted before being inserted, so a rerun does not hit
            ' the same keys twice.
            Executa("DELETE FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", p(0))
            Executa("DELETE FROM PESSOA_PESS WHERE pesCodPessoa = ?", p(0))
            Executa("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", p(0))
            Executa("INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroFilial, mteCandidato, mteUltSituacao) VALUES ('T35', ?, 1, 0, '1')", p(0))
            Executa("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuTipoSalario) VALUES (?, '2020-01-01', '2')", p(0))
            Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesTipoPessoa) VALUES (?, '1')", p(0))
            ' Cargo CG1 links the person through CES_CLASSE_CARGO to class CL1. Table code G1
            ' matches the group of the reference table.
            Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffCodHorario, pffValorSalario, pffCodTabSalarial) VALUES (?, 'CG1', 35, ?, 'G1')", p(0), p(1))
        Next
    End Function

    ' Colaboradores por Faixa de Referência, competence 2026/12, report iTpRel printed: the page shown.
    Private Shared Function Imprime(ByVal mdi As PelmeRa.MDICSB, ByVal iTpRel As Short) As String
        ' Menu returns the last open f76ColabFaxSalImpNv, which is the one this menu click opened.
        Dim f As PelmeRa.f76ColabFaxSalImpNv = Menu(Of PelmeRa.f76ColabFaxSalImpNv)(mdi.mnuRelOpc(1))
        f.mskCompet.Focus()
        f.mskCompet.Text = "202612"
        ' The option index selects the report type: 0 in the band test, 4 in the RTG test.
        f.opTpRel(iTpRel).Value = True
        Botao(f.CRTBAR1, "IMPRIME")
        ' Returns "" when no preview window opened, so a print that failed shows up in the page
        ' assertions.
        Return Pagina()
    End Function

    Private Shared Function Faixa(ByVal lCodPessoa As Integer) As String
        Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT NroNivel, EnqFaixa, ValorMinimo, ValorMaximo, RTG FROM CES_FAIXAS_RTG WHERE CodEmpresa = 'T35' AND CodPessoa = ?", lCodPessoa)
        ' Numbers are formatted with the invariant culture, so decimals print with a point, as in
        ' 2999.99, whatever the machine's locale. With no row the result is "", which fails the
        ' equality checks.
        Faixa = If(rs.EOF, "", rs.Fields(0).Value & " " & rs.Fields(1).Value & " " & CDbl(rs.Fields(2).Value).ToString(Globalization.CultureInfo.InvariantCulture) & " " & CDbl(rs.Fields(3).Value).ToString(Globalization.CultureInfo.InvariantCulture) & " " & rs.Fields(4).Value)
        rs.Close()
    End Function

    <Fact>
    Public Sub Imprime_EnquadraCadaColaboradorNosNiveis()
        Dim sPagina As String = Imprime(Dados(), 0)
        ' 2500 falls in level 2, range 2000 to 2999.99 (just under level 3). 2500 / 2000 = 125%.
        Assert.Equal("2 Dentro 2000 2999.99 125", Faixa(990351))
        ' 900 is below level 1 (1000), so the expected row is level 0, range 0 to 999.99. 900 /
        ' 2000 = 45%.
        Assert.Equal("0 Abaixo 0 999.99 45", Faixa(990352))
        ' The page names the report file that was printed, and its selection formula filters on
        ' the band.
        Assert.Contains("rcfxrf", sPagina)
        Assert.Contains("{CES_FAIXAS_RTG.EnqFaixa} = 'Dentro'", sPagina)
    End Sub

    ' RTG reports fit the salary to the table's RTG percentages of the middle level (2000).
    <Fact>
    Public Sub ImprimeRTG_EnquadraNosParametros()
        Dim mdi As PelmeRa.MDICSB = Dados()
        ' Parameters 80/100/120% of the middle level 2000 give 1600, 2000 and 2400.
        Executa("DELETE FROM CES_TABREF_PARAMETRO WHERE CodEmpresa = 'T35'")
        For Each p As Object() In {New Object() {1, 80.0}, New Object() {2, 100.0}, New Object() {3, 120.0}}
            Executa("INSERT INTO CES_TABREF_PARAMETRO (CodEmpresa, CodGrupo, CodTabela, nroParametro, Percentual) VALUES ('T35', 'G1', 'TB1', ?, ?)", p(0), p(1))
        Next
        Dim sPagina As String = Imprime(mdi, 4)
        ' 2500 exceeds 120% of 2000 (2400), so the expected band is "Acima", starting at 2400.01
        ' with a maximum of 0.
        Assert.Equal("4 Acima 2400.01 0 125", Faixa(990351))
        Assert.Contains("rcsfrt", sPagina)
    End Sub

    ' Mark all and unmark all on the employees' tab while no employee has been added yet.
    <Fact>
    Public Sub MarcaEDesmarcaTodos_SemColaboradores()
        ' No Dados here, so no employee has been set up for this test.
        Dim mdi As PelmeRa.MDICSB = Inicia("T35", "Empresa T35", "ADMT35", MsgBoxResult.Ok)
        Dim f As PelmeRa.f76ColabFaxSalImpNv = Menu(Of PelmeRa.f76ColabFaxSalImpNv)(mdi.mnuRelOpc(1))
        f.SSTab1.Tab = 7
        ' Marking and unmarking must leave the list at 0 entries and must not fail on the empty
        ' list.
        Clica(f.cmdMarca(1))
        Clica(f.cmdDesmarca(1))
        Assert.Equal(0, f.LstColab.ListCount)
    End Sub

End Class
