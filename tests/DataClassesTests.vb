' The module's data classes, writing and reading their rows on MariaDB.
Public Class DataClassesTests

    <Fact>
    Public Sub TabelaSalarial_grava_vigencias_ativa_uma_e_le_niveis()
        Dim cn = Conecta()
        ' Levels and vigências are deleted before headers, children first.
        cn.Execute("DELETE FROM CES_TABSAL_NIVEL WHERE CodEmpresa = 'TD'")
        cn.Execute("DELETE FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = 'TD'")
        cn.Execute("DELETE FROM CES_TABSAL_HEADER WHERE CodEmpresa = 'TD'")
        Dim o As New PelmeRa.o76TabelaSalarial With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        ' Codes are given in lower case. The assertions and the insert at 442 expect G1 and T1,
        ' the values read back.
        o.CodEmpresa = "TD" : o.CodGrupo = "g1" : o.CodTabela = "t1" : o.Denominacao = "Tabela 1" : o.BaseValor = 1
        ' A key not yet recorded returns False.
        Assert.False(o.BuscaChave())
        o.Salva(1)
        Assert.Equal(0S, o.Retorno)
        o.BuscaChave()
        o.Salva(1)
        ' Saving the same key again in mode 1 returns 15 instead of 0.
        Assert.Equal(15S, o.Retorno)
        For Each d In {"01/01/2026", "01/07/2026"}
            o.DataVigencia = d
            o.IncluiVigencia()
            Assert.Equal(0S, o.Retorno)
        Next
        ' Of the two vigências included, the July one is activated. The loop below expects it to
        ' be the only one with Ativa = 1.
        o.DataVigencia = "01/07/2026"
        o.SetaVigencia()
        Assert.Equal(0S, o.Retorno)
        o.TotalSet = True
        o.MontaSet(PelmeRa.crEnumTBSModoMontaSet.e1tbsComDatas)
        Dim ativas As New List(Of String)
        ' Rows are read until Retorno is no longer 0.
        Do While o.Retorno = 0
            Assert.Equal("G1", o.CodGrupo)
            Assert.Equal(1S, o.BaseValor)
            If o.Ativa = 1 Then ativas.Add(CDate(o.DataVigencia).ToString("yyyy-MM-dd"))
            o.LeProximo(PelmeRa.crEnumTBSModoMontaSet.e1tbsComDatas)
        Loop
        Assert.Equal({"2026-07-01"}, ativas.ToArray())
        cn.Execute("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('TD','G1','T1','2026-07-01','A',1,1500.5),('TD','G1','T1','2026-07-01','A',2,1800)")
        Dim cb As New VBLibrary.VB6ComboBox
        o.DataVigencia = "01/07/2026"
        o.CarregaNiveis(cb, "A")
        Assert.Equal(0S, o.Retorno)
        ' Two levels inserted yield three entries. ItemData(2) = 2 means the entry at index 2
        ' carries level number 2.
        Assert.Equal(3, cb.ListCount)
        Assert.Equal(2, cb.ItemData(2))
        o.Exclui(0)
        Assert.Equal(0S, o.Retorno)
        ' Exclui(0) is expected to remove the table's vigências as well.
        Assert.True(cn.Execute("SELECT * FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = 'TD'").EOF)
    End Sub

    <Fact>
    Public Sub GrupoClasseCargo_vincula_localiza_e_exclui_cargo()
        Dim cn = Conecta()
        cn.Execute("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = 'TD'")
        cn.Execute("DELETE FROM CES_CLASSE WHERE CodEmpresa = 'TD'")
        ' Classes '10' and '9' have PontosInferior 100 and 50.
        cn.Execute("INSERT INTO CES_CLASSE (CodEmpresa, CodGrupo, CodClasse, PontosInferior, PontosSuperior) VALUES ('TD','G1','10',100,'199'),('TD','G1','9',50,'99')")
        Dim o As New PelmeRa.o76GrupoClasseCargo With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        For Each cls In {"10", "9"}
            o.CodEmpresa = "TD" : o.CodGrupo = "G1" : o.CodClasse = cls : o.CodCargo = "C" & cls
            o.BuscaChave()
            o.Salva(1)
            Assert.Equal(0S, o.Retorno)
        Next
        o.CodCargo = "C9"
        ' Cargo C9 is linked to one class, so CargoUnico is 1.
        Assert.Equal(1S, o.CargoUnico)
        o.CodGrupo = "" : o.CodClasse = ""
        ' With group and class blank, the lookup by cargo fills CodClasse with 9.
        o.LocalizaCargo()
        Assert.Equal(0S, o.Retorno)
        Assert.Equal("9", o.CodClasse)
        o.CodGrupo = "G1" : o.TotalSet = True : o.ClasseNumerica = 1
        ' With ClasseNumerica = 1, '9' comes before '10'. Text order would put '10' first.
        o.MontaSet()
        Assert.Equal("9", o.CodClasse)
        o.LeProximo()
        Assert.Equal("10", o.CodClasse)
        Assert.Equal(100S, o.PontosInferior)
        ' Exclui removes the current link (class 10, C10), after which CargoUnico for C10 is 0.
        o.Exclui()
        o.CodCargo = "C10"
        Assert.Equal(0S, o.CargoUnico)
    End Sub

    <Fact>
    Public Sub SalAltProgramada_grava_e_processa_reajuste_do_mes()
        Dim cn = Conecta()
        ' Rows for person 990001 are deleted first, so a rerun starts clean even if the cleanup at
        ' the end was not reached.
        cn.Execute("DELETE FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990001")
        cn.Execute("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990001")
        cn.Execute("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffNivelSalarial, pffValorSalario) VALUES (990001, 'C1', 1, 2000)")
        Dim o As New PelmeRa.o76SalAltProgramada With {.BDConexao = cn, .BDClasse = HSIS.BDClasse}
        o.CodEmpresa = "TD" : o.CodPessoa = 990001 : o.Competencia = 202701 : o.CodServico = 3
        ' With FormaDoReajuste 0 and 10 on a salary of 2000, the processed salary checked below is
        ' 2200 (2000 + 10%).
        o.FormaDoReajuste = 0 : o.PercOuValorReajuste = 10 : o.SalarioAtual = 2000 : o.Executado = 0
        o.Salva()
        Assert.Equal(0S, o.Retorno)
        o.ProcessaAlteracoes()
        Assert.Equal(0S, o.Retorno)
        Assert.Equal(2200.0, CDbl(cn.Execute("SELECT pffValorSalario FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990001").Fields("pffValorSalario").Value))
        o.TotalSet = True
        o.MontaSet()
        Assert.Equal(0S, o.Retorno)
        ' After processing, the programmed change reads back as executed.
        Assert.Equal(1S, o.Executado)
        o.LimpaProgramacao()
        o.MontaSet()
        ' After LimpaProgramacao no row is left, and MontaSet returns 1.
        Assert.Equal(1S, o.Retorno)
        cn.Execute("DELETE FROM CES_SALARIO_ALTPROG WHERE CodPessoa = 990001")
        cn.Execute("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990001")
    End Sub

    <Fact>
    Public Sub VTLinha_grava_edita_le_preco_ativo_e_exclui()
        Dim cn = Conecta()
        cn.Execute("DELETE FROM LINHA_PRECO WHERE lprCodLinha = 'TDL1'")
        cn.Execute("DELETE FROM LINHA WHERE linCodLinha = 'TDL1'")
        Dim o As New PelmeRa.oVTLinha With {.BD = cn, .TipoBanco = HSIS.BDClasse}
        o.CodLinha = "TDL1" : o.Denominacao = "Linha" : o.TipoPassagem = "2" : o.CodPrestador = "P1" : o.Habilitado = 0
        ' Mode 2 on a line not yet saved returns 45. Mode 1 then inserts it, and a second mode 1
        ' returns 15.
        o.Salva(2)
        Assert.Equal(45S, o.Retorno)
        o.Salva(1)
        Assert.Equal(0S, o.Retorno)
        o.Salva(1)
        Assert.Equal(15S, o.Retorno)
        o.Denominacao = "Linha Editada"
        o.Salva(2)
        Assert.Equal(0S, o.Retorno)
        ' Two prices are inserted: 4.5 from January with lprReserva '1', and 5 from June with '0'.
        cn.Execute("INSERT INTO LINHA_PRECO (lprCodLinha, lprDataPreco, lprValorPassagem, lprReserva) VALUES ('TDL1','2026-01-01',4.5,'1'),('TDL1','2026-06-01',5,'0')")
        o.TpAcesso = 1
        o.MontaSet()
        Assert.Equal(0S, o.Retorno)
        Assert.Equal("Linha Editada", o.Denominacao)
        Assert.Equal("2", o.TipoPassagem)
        ' With TpAcesso 1, the price read is 4.5 and DefPrecoAtual is 1.
        Assert.Equal(4.5, o.ValorPassagem)
        Assert.Equal(1S, o.DefPrecoAtual)
        o.Exclui()
        Assert.Equal(0S, o.Retorno)
        ' Exclui is expected to take the line's prices with it.
        Assert.True(cn.Execute("SELECT * FROM LINHA_PRECO WHERE lprCodLinha = 'TDL1'").EOF)
    End Sub
End Class
