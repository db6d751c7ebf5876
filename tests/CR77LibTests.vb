' The suite's library (CR77Lib, CRSql80, CRSegMgr80) on MariaDB.
Public Class CR77LibTests

    <Fact>
    Public Sub Traduz_e_FormatData_geram_SQL_que_o_MariaDB_executa()
        ' Conecta is run for its effect only, since the statements below go through
        ' HSIS.BDConexao.
        Conecta()
        Dim oSQL As CRSql80.CRSql = CR77Lib.oSQL
        ' One marker of each kind: $[...] a text with a quote and an accented letter, % the
        ' integer 42, # the decimal 1234.5 and @ a day-first date; the last literal holds % and #
        ' inside quotes, and they must come out unchanged.
        Assert.True(oSQL.CR_Traduz("SELECT $[D'Ávila] AS t, %42 AS i, #1234.5 AS d, @14/12/2026 AS dt, 'x%y#z' AS lit", False))
        ' CR_SQLGerado keeps the translated statement, run here as it is so that MariaDB itself
        ' judges the quoting and the literals.
        Dim rs As ADODB.Recordset = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado)
        Assert.Equal("D'Ávila", rs.Fields("t").Value)
        Assert.Equal(42L, CLng(rs.Fields("i").Value))
        Assert.Equal(1234.5, CDbl(rs.Fields("d").Value))
        ' @14/12/2026 is read day first, as the 14th of December.
        Assert.Equal(New Date(2026, 12, 14), CDate(rs.Fields("dt").Value))
        Assert.Equal("x%y#z", rs.Fields("lit").Value)

        ' For the BDClasse database a dd/mm/yyyy date becomes a quoted ISO literal: 01/02/2026
        ' gives '2026-02-01'.
        Dim sData As String = CR77Lib.oLib.CR_FormatData("01/02/2026", HSIS.BDClasse)
        Assert.Equal("'2026-02-01'", sData)
        ' The literal is placed straight into DATEDIFF: the 1st of February less the 1st of
        ' January is 31 days, so MariaDB read it as a date.
        rs = HSIS.BDConexao.Execute("SELECT DATEDIFF(" & sData & ", '2026-01-01') AS n")
        Assert.Equal(31L, CLng(rs.Fields("n").Value))
        ' A date box holding only its slashes and spaces gives the bare word NULL, with no quotes.
        Assert.Equal("NULL", CR77Lib.oLib.CR_FormatData("  /  /    ", HSIS.BDClasse))

        ' a marker without its value is refused and says why
        Assert.False(oSQL.CR_Traduz("SELECT * FROM CR_MENSAGEM WHERE numero = %", False))
        ' The refusal leaves its reason in CR_MsgErro.
        Assert.NotEqual("", oSQL.CR_MsgErro)
    End Sub

    <Fact>
    Public Sub ChecaUsrPriv_permite_e_recusa_pela_string_de_privilegios()
        Conecta()
        ' The level is set through HSIS and outlives the test, so it is saved here and put back in
        ' Finally.
        Dim nivel As Short = HSIS.UsrNivel
        ' Message boxes are answered OK and their texts gather in Avisos, so refusals that show a
        ' message can be counted.
        Responde(MsgBoxResult.Ok)
        Try
            ' One character per privilege: positions 1, 2 and 4 of 1101 hold 1 and position 3
            ' holds 0. The last argument decides whether a refusal is shown: with 1 it stays
            ' silent, with 0 one message appears, as the two delete checks below show.
            HSIS.UsrNivel = 1
            ' consult, include/alter and print granted; delete refused
            Assert.True(CR77Lib.CR_f76ChecaUsrPriv("1101", CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1))
            Assert.True(CR77Lib.CR_f76ChecaUsrPriv("1101", CRSegMgr80.crEnumPrivilegios.priv_Gravar, 0))
            Assert.True(CR77Lib.CR_f76ChecaUsrPriv("1101", 4, 0))
            Assert.Empty(Avisos)
            Assert.False(CR77Lib.CR_f76ChecaUsrPriv("1101", CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 1))
            Assert.Empty(Avisos)
            Assert.False(CR77Lib.CR_f76ChecaUsrPriv("1101", CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0))
            Assert.Single(Avisos)
            ' a missing position is not granted; the administrator holds everything
            Assert.False(CR77Lib.CR_f76ChecaUsrPriv("1101", CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1))
            HSIS.UsrNivel = 0
            ' At level 0 even an empty string grants delete, and no message is shown.
            Assert.True(CR77Lib.CR_f76ChecaUsrPriv("", CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0))
        Finally
            HSIS.UsrNivel = nivel
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub CR_Msg_mostra_a_mensagem_numerada_e_devolve_a_resposta()
        Conecta()
        Responde(MsgBoxResult.Yes)
        Try
            ' REPLACE sets message 12 to a known text whether or not the row already exists.
            HSIS.BDConexao.Execute("REPLACE INTO CR_MENSAGEM (numero, texto) VALUES (12, 'Confirma a operação?')")
            ' CR_Msg takes message 12's text from CR_MENSAGEM, shows it, and returns the answer
            ' prepared by Responde.
            Assert.Equal(MsgBoxResult.Yes, CR77Lib.oErr.CR_Msg(12, 292, "Exclusão"))
            Assert.Equal("Confirma a operação?", Avisos(0))
            ' a run-time error shows its number and description
            CR77Lib.oErr.CR_ExibeErros(13, "Type mismatch", 16, "Operação", 0)
            ' The error's text is the second one captured, after the question above, and joins the
            ' error number and its description.
            Assert.Equal("Erro 13: Type mismatch", Avisos(1))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub Quadro_de_vagas_encontra_ocupa_e_libera_a_vaga()
        Conecta()
        Dim emp As String = "T01"
        ' Both are set to T01, the company the inserted vacancy holds in CodEmpLotacao and
        ' CodEmpCargo.
        CR77Lib.P_EmpLotac = emp : CR77Lib.P_EmpCargo = emp
        HSIS.BDConexao.Execute("DELETE FROM CES_QL_VAGA WHERE CodEmpresa = 'T01'")
        ' Vacancy 7: branch 1, place L1, type F, position C9, enabled and free; it is the only row
        ' of T01 the searches can find.
        HSIS.BDConexao.Execute("INSERT INTO CES_QL_VAGA (CodEmpresa, NroVaga, DataCriacao, NroFilial, CodEmpLotacao, CodLotacao, TipoPessoa, CodEmpCargo, CodCargo, Desabilitada, Ocupada) VALUES ('T01', 7, '2026-01-01', 1, 'T01', 'L1', 'F', 'T01', 'C9', 0, 0)")
        Dim nro As Object = 0, existe As Object = 0
        ' The search hands the vacancy number back in nro, which is read next.
        Assert.True(CR77Lib.oModObj.CR_f77VagaQuadroVagasVerifVaga(emp, 1, "L1", "F", "C9", nro, existe))
        Assert.Equal(7, CInt(nro))
        ' Person 55 is put in vacancy 7 from the 14th of December.
        Assert.True(CR77Lib.oModObj.CR_f77VagaQuadroVagasSetaOcupante(emp, 7, 55, "14/12/2026", 0))
        Dim ocupada As Object = 0
        ' The search by occupant returns 1 and gives the vacancy in ocupada.
        Assert.Equal(1S, CR77Lib.oModObj.CR_f77VagaQuadroVagasBuscaVagaOcupante(emp, 55, ocupada, 0))
        Assert.Equal(7, CInt(ocupada))
        ' an occupied vacancy is not offered again
        Assert.False(CR77Lib.oModObj.CR_f77VagaQuadroVagasVerifVaga(emp, 1, "L1", "F", "C9", nro, existe))
        ' Once vacancy 7 is marked free, the same search finds it again.
        Assert.True(CR77Lib.oModObj.CR_f77VagaQuadroVagasMarcaDesocupada(emp, 7))
        Assert.True(CR77Lib.oModObj.CR_f77VagaQuadroVagasVerifVaga(emp, 1, "L1", "F", "C9", nro, existe))
    End Sub

End Class
