' The VT fares (CRVTPassagem.CR_fTratPassAtu) that the voucher screens join, on MariaDB.
Public Class MiscTests

    <Fact>
    Public Sub TratPassAtu_prepara_tarifa_vigente_no_fim_do_periodo()
        Conecta()
        Dim cn = HSIS.BDConexao
        HSIS.CodEmpresa = "TD"
        ' Rows left by an earlier run would change which price counts as current, so both test
        ' lines are cleared before seeding.
        cn.Execute("DELETE FROM LINHA_PRECO WHERE lprCodLinha IN ('TDL1','TDL2')")
        ' TDL1 has three prices. The one of 2026-11-20 is the latest on or before the period end,
        ' 15/12/2026, so 5 is expected. The 2027-01-01 price lies past the end and is ignored.
        ' TDL2 has a single price, 3.2.
        cn.Execute("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem) VALUES ('TDL1','2026-01-01',4.5),('TDL1','2026-11-20',5),('TDL1','2027-01-01',6),('TDL2','2026-06-01',3.2)")
        With PelmeRa.CRVTPassagem.vT
            .dtInicio = "16/11/2026" : .dtFim = "15/12/2026" : .TpVale = True : .LinCompl = ""
        End With
        ' The count includes both seeded lines, and can be higher if other lines in LINHA_PRECO
        ' also have prices for company TD.
        Assert.True(PelmeRa.CRVTPassagem.CR_fTratPassAtu() >= 2)
        ' The search date is the period end, not its start.
        Assert.Equal(#12/15/2026#, CDate(PelmeRa.CRVTPassagem.vT.DtPesq))
        Dim rs = cn.Execute("SELECT lpaCodLinha, lpaValorPassagem FROM LINHA_PRECO_ATUAL WHERE lpaCodEmpresa = 'TD' AND lpaCodLinha IN ('TDL1','TDL2') ORDER BY lpaCodLinha")
        Assert.Equal("TDL1", rs.Fields(0).Value)
        Assert.Equal(5.0, CDbl(rs.Fields(1).Value))
        rs.MoveNext()
        Assert.Equal(3.2, CDbl(rs.Fields(1).Value))
        ' A complementary run prices only its line.
        PelmeRa.CRVTPassagem.vT.TpVale = False
        PelmeRa.CRVTPassagem.vT.LinCompl = "TDL2"
        ' The complementary run returns one priced line. The query below shows TDL1's earlier row
        ' for TD is gone, not just left untouched.
        Assert.Equal(1, PelmeRa.CRVTPassagem.CR_fTratPassAtu())
        rs = cn.Execute("SELECT lpaCodLinha FROM LINHA_PRECO_ATUAL WHERE lpaCodEmpresa = 'TD'")
        Assert.Equal("TDL2", rs.Fields(0).Value)
        rs.MoveNext()
        Assert.True(rs.EOF)
        ' Both tables are cleaned so later runs start from the same state.
        cn.Execute("DELETE FROM LINHA_PRECO WHERE lprCodLinha IN ('TDL1','TDL2')")
        cn.Execute("DELETE FROM LINHA_PRECO_ATUAL WHERE lpaCodEmpresa = 'TD'")
    End Sub

End Class
