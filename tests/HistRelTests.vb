' Salary history (CRHstSal80, J19/J22) and reports (CRRelMgr80 and its engine stand-in, J11 print).
Public Class HistRelTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the class after each test, so every window is closed and the message boxes
    ''' are restored between tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Fecha()
    End Sub

    Private Const COD_PESSOA As Integer = 990041
    ' A person in position C1 earning 2000, and the position C2 of company T41.
    Private Shared Function Pessoa() As CRHstSal80.CRHistoricoSalarial
        Inicia("T41", "Empresa T41", "ADMT41", MsgBoxResult.Ok)
        Executa("DELETE FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ?", COD_PESSOA)
        Executa("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", COD_PESSOA)
        ' The person starts in cargo C1, level 1, salary 2000, registration 7. The change below
        ' moves them to C2, level 3, 2600, which is 2000 + 30%.
        Executa("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffNivelSalarial, pffValorSalario, pffNroRegistro) VALUES (?, ?, ?, ?, ?)", COD_PESSOA, "C1", 1, 2000.0, 7)
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", "T41", "C2")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao) VALUES (?, ?, ?)", "T41", "C2", "Analista")
        ' The connection is handed over before CR_Inicializa, whose success is asserted.
        Dim h As New CRHstSal80.CRHistoricoSalarial
        h.CR_iBDClasse = HSIS.BDClasse
        h.CR_iBDConexao = HSIS.BDConexao
        Assert.True(h.CR_Inicializa())
        h.CR_aCodPessoa = COD_PESSOA
        h.CR_aCodEmpresaCargo = "T41"
        h.CR_aHSCodCargo = "C2"
        h.CR_aHSDenominacao = "Analista"
        h.CR_aHSNroNivel = 3
        h.CR_aHSValorSalario = 2600
        h.CR_aVariacaoPercentual = 30
        h.CR_aCodEmpresa = "T41"
        h.CR_aNroRegistro = 7
        Return h
    End Function

    Private Shared Function SalarioAtual() As o76SalarioPessoa
        Dim sp As New o76SalarioPessoa
        sp.BD = HSIS.BDConexao
        sp.CodPessoa = COD_PESSOA
        ' Reads the person's current cargo and salary in T41. Retorno 0 means a row was found.
        sp.MontaSet("T41")
        Assert.Equal(0, CInt(sp.Retorno))
        Return sp
    End Function

    ' Answers the history dialog: the date and reason typed, or "no history" ticked.
    Private Shared Function PedeDados(ByVal h As CRHstSal80.CRHistoricoSalarial, ByVal sData As String, ByVal bDispensa As Boolean) As CRHstSal80.crEnumHSTipoRetorno
        ComModal(Of CRHstSal80.fDadosHistorico)(Sub(f)
                                                    ' Relies on control order: the first TextBox takes
                                                    ' the date, the second the reason code, and the
                                                    ' first CheckBox sets "no history".
                                                    Dim tx As List(Of TextBox) = f.Controls.OfType(Of TextBox)().ToList()
                                                    tx(0).Text = sData
                                                    tx(1).Text = "02"
                                                    f.Controls.OfType(Of CheckBox)().First().Checked = bDispensa
                                                    Clica(CType(f.AcceptButton, Button))
                                                End Sub, Sub() PedeDados = h.CR_PedeDadosHistorico())
    End Function

    <Fact>
    Public Sub AtualizaCargoSalario_grava_historico_e_salario_da_pessoa()
        Dim h As CRHstSal80.CRHistoricoSalarial = Pessoa()
        h.CR_aDataAlteracao = "01/12/2026"
        h.CR_aCodMotivo = "02"
        h.CR_AtualizaCargoSalario()
        Assert.Equal(CRHstSal80.CR_OK, h.CR_oRetorno)

        Dim sp As o76SalarioPessoa = SalarioAtual()
        Assert.Equal("C2", sp.CodCargo)
        Assert.Equal(2600.0, CDbl(sp.ValorSalario))
        Assert.Equal(3, CInt(sp.NivelSalarial))

        ' A second, fresh object reads the history back over the same connection, independent of
        ' h's fields.
        Dim l As New CRHstSal80.CRHistoricoSalarial With {.CR_iBDConexao = HSIS.BDConexao, .CR_aCodPessoa = COD_PESSOA}
        l.CR_MontaSet(CRHstSal80.crEnumHSSelectSet.crHSSTodas, CRHstSal80.crEnumHSModoSet.crHSNovoRegistro)
        Assert.Equal(0, l.CR_oRetorno)
        Assert.Equal("01/12/2026", l.CR_aDataAlteracao)
        Assert.Equal("02", l.CR_aCodMotivo)
        Assert.Equal("C2", l.CR_aHSCodCargo)
        Assert.Equal(2600.0, l.CR_aHSValorSalario)
        l.CR_LeProximo(CRHstSal80.crEnumHSSelectSet.crHSSTodas)
        ' The next read returns 1, so exactly one history row was written.
        Assert.Equal(1, l.CR_oRetorno)
    End Sub

    <Fact>
    Public Sub Historico_dispensado_muda_o_salario_sem_gravar_historico()
        Dim h As CRHstSal80.CRHistoricoSalarial = Pessoa()
        ' Reason 02 is registered, so the dialog accepts the code typed.
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES (?, ?, ?)", "HSTSALAR", "02", "Promoção")
        h.CR_iPodeDispensar = True
        Assert.Equal(CRHstSal80.crEnumHSTipoRetorno.crHSDispensaHistorico, PedeDados(h, "01/12/2026", True))
        h.CR_AtualizaCargoSalario()
        Assert.Equal(0, h.CR_oRetorno)
        Assert.Equal(2600.0, CDbl(SalarioAtual().ValorSalario))
        ' The salary changed to 2600, yet no history row exists for the person.
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ?", COD_PESSOA)))
    End Sub

    <Fact>
    Public Sub Data_anterior_ao_limite_e_recusada()
        Dim h As CRHstSal80.CRHistoricoSalarial = Pessoa()
        Executa("REPLACE INTO CR_CARACTERISTICA (carCodigo, carItem, carDescricao) VALUES (?, ?, ?)", "HSTSALAR", "02", "Promoção")
        h.CR_iDataLimite = "01/11/2026"
        ' Clearing here makes Single count only this dialog's message.
        Avisos.Clear()
        ' 15/10/2026 is before the limit 01/11/2026, so the dialog cancels with one message.
        ' 15/11/2026 is accepted and copied into h.
        Assert.Equal(CRHstSal80.crHSCancela, PedeDados(h, "15/10/2026", False))
        Assert.Equal("A data da alteração não pode ser anterior a 01/11/2026.", Avisos.Single())
        Assert.Equal(CRHstSal80.crEnumHSTipoRetorno.crHSGeraHistorico, PedeDados(h, "15/11/2026", False))
        Assert.Equal("15/11/2026", h.CR_aDataAlteracao)
        Assert.Equal("02", h.CR_aCodMotivo)
    End Sub

    <Fact>
    Public Sub Grupos_Imprime_mostra_a_pagina_do_relatorio_com_a_empresa()
        Dim mdi As PelmeRa.MDICSB = Inicia("T41", "Empresa T41", "ADMT41", MsgBoxResult.Ok)
        Dim f As PelmeRa.f76Grupos = Menu(Of PelmeRa.f76Grupos)(mdi.mnuCadOpc(0))
        Botao(f.CRTBAR1, "IMPRIME")
        ' Single requires that the IMPRIME button opened exactly one print window.
        Dim imp As PelmeRa.f76GruposImprime = Application.OpenForms.OfType(Of PelmeRa.f76GruposImprime)().Single()
        Assert.True(imp.Visible)
        imp.optOpc(0).Value = True
        Botao(imp.CRTBAR1, "IMPRIME")
        Dim p As String = Pagina()
        ' Pagina joins the window title and the page text with a CR LF, so the title is expected
        ' to open the text.
        Assert.StartsWith("Grupos de Atividades" & vbCrLf, p)
        Assert.Contains("rcgrat.rpt", p)
        Assert.Contains("{CES_GRUPO_ATIVIDADE.CODEMPRESA} = 'T41'", p)
    End Sub
End Class
