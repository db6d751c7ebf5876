' The data classes of the program writing and reading their rows through the ADODB stand-in on MariaDB.
Public Class AdodbTests

    <Fact>
    Public Sub Grupos_inclui_le_altera_e_exclui()
        Dim cn = Conecta()
        ' Rows of company TA are removed first, so the include below meets no existing key and the
        ' final count sees only this run's rows.
        cn.Execute("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TA'")
        Dim o As New PelmeRa.o76Grupos With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        ' The code is typed as g1 and the name holds an apostrophe; the reads below expect the
        ' code back as G1 and the name unchanged, so the quote has to survive the SQL the class
        ' builds.
        o.CodEmpresa = "TA" : o.CodGrupo = "g1" : o.Denominacao = "Grupo d'um"
        ' On the cleared table BuscaChave finds nothing; every save in this test follows a
        ' BuscaChave on the same key.
        Assert.False(o.BuscaChave())
        o.Salva(CR77Lib.gAcao.CR_Inclusao)
        Assert.Equal(0, CInt(o.Retorno))
        o.CodGrupo = "G2" : o.Denominacao = "Dois" : o.BuscaChave() : o.Salva(CR77Lib.gAcao.CR_Inclusao)

        Dim l As New PelmeRa.o76Grupos With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        ' With only the company set, MontaSet opens that company's rows and loads the first into
        ' the object, G1 before G2; LeProximo then moves to the next row.
        l.CodEmpresa = "TA" : l.MontaSet()
        Assert.Equal("G1", l.CodGrupo) : Assert.Equal("Grupo d'um", l.Denominacao)
        l.LeProximo()
        Assert.Equal("G2", l.CodGrupo)
        l.LeProximo()
        ' Past the last row Retorno becomes 1, against 0 while rows remain.
        Assert.Equal(1, CInt(l.Retorno))

        ' BuscaChave on G1 now returns True, the alteration saves under that key, and Exclui
        ' removes G1, so only G2 is left for the raw query.
        o.CodGrupo = "G1" : o.Denominacao = "Outro" : Assert.True(o.BuscaChave()) : o.Salva(CR77Lib.gAcao.CR_Alteracao)
        o.Exclui()
        Dim rs = cn.Execute("SELECT * FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TA'")
        Assert.Equal(1, rs.RecordCount)
        Assert.Equal("G2", rs.Fields("codgrupo").Value)
    End Sub

    <Fact>
    Public Sub LinhaPreco_grava_e_le_datas_e_valores()
        Dim cn = Conecta()
        cn.Execute("DELETE FROM LINHA_PRECO WHERE lprCodLinha = 'TA1'")
        Dim o As New PelmeRa.oVTLinhaPreco With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        ' Dates go in as dd/mm/yyyy strings: 05/03/2026 is the 5th of March, which the CDate check
        ' against the month-first literal #3/5/2026# confirms.
        o.CodLinha = "TA1" : o.DataPreco = "05/03/2026" : o.ValorPassagem = 4.35 : o.FormaEntrega = 1 : o.Reserva = "1"
        o.Salva(1)
        Assert.Equal(0, CInt(o.Retorno))

        Dim l As New PelmeRa.oVTLinhaPreco With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        ' The reading object is filtered by line and by a date range covering all of March, which
        ' holds the saved price date.
        l.CodLinha = "TA1" : l.dtInicio = "01/03/2026" : l.DtFInal = "31/03/2026"
        l.MontaSet()
        Assert.Equal(0, CInt(l.Retorno))
        Assert.Equal(#3/5/2026#, CDate(l.DataPreco))
        ' The last argument makes the comparison round both values to 2 decimal places, so a
        ' stored value slightly off 4.35 still passes.
        Assert.Equal(4.35, l.ValorPassagem, 2)
        l.Exclui()
        ' EOF on a fresh query shows Exclui removed the only TA1 row.
        Assert.True(cn.Execute("SELECT * FROM LINHA_PRECO WHERE lprCodLinha = 'TA1'").EOF)
    End Sub

    <Fact>
    Public Sub Transacao_desfeita_nao_grava()
        Dim cn = Conecta()
        cn.Execute("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TB'")
        cn.BeginTrans()
        cn.Execute("INSERT INTO CES_GRUPO_ATIVIDADE (CodEmpresa, CodGrupo) VALUES ('TB', 'X')")
        ' The insert ran inside the transaction; after RollbackTrans a new query on the same
        ' connection must return no TB row.
        cn.RollbackTrans()
        Assert.True(cn.Execute("SELECT * FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TB'").EOF)

    End Sub

    <Fact>
    Public Sub Recordset_AddNew_grava_linha_e_Null_volta_DBNull()
        Dim cn = Conecta()
        cn.Execute("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TC'")
        ' The query matches nothing, yet its recordset is used to write: AddNew and Update insert
        ' a row with only the two key columns set.
        Dim rs = cn.Execute("SELECT * FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TC'")
        rs.AddNew()
        rs.Fields("CodEmpresa").Value = "TC" : rs.Fields("CodGrupo").Value = "N1"
        rs.Update()
        Dim o As New PelmeRa.o76Grupos With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        o.CodEmpresa = "TC" : o.MontaSet()
        Assert.Equal("N1", o.CodGrupo)
        ' Denominacao was never set, so the column is NULL: the class hands it back as an empty
        ' string, while the raw field below is DBNull.
        Assert.Equal("", o.Denominacao)
        rs = cn.Execute("SELECT * FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TC'")
        Assert.True(IsDBNull(rs("Denominacao").Value))
        ' Delete removes the current row of the re-opened recordset, the only TC row.
        rs.Delete()
        Assert.True(cn.Execute("SELECT * FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = 'TC'").EOF)
    End Sub
End Class
