' Cadastros menu (J11-J17): each screen opened from the main window's menu, driven through its toolbar.
Public Class CadastrosTests

    Private Shared Function Valor(ByVal sSql As String, ByVal ParamArray v() As Object) As Object
        Dim rs As ADODB.Recordset = fConsulta(sSql, v)
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    ' Main window behind the licence check with company A01 picked; message boxes answer pResposta
    ' and their texts are kept in Avisos.
    Private Shared Avisos As New List(Of String)
    Private Shared Caixa As Func(Of String, MsgBoxStyle, String, MsgBoxResult)
    Private Shared Function Inicia(ByVal pResposta As MsgBoxResult) As PelmeRa.MDICSB
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        fConsulta("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "A01", "Empresa Cadastros")
        fConsulta("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel) VALUES (?, ?, ?, ?, ?)",
                  "ACAD", "ACAD", 0, "Nivel 0", "")
        fConsulta("REPLACE INTO CR_USUARIO_EMPRESA (usrCodigo, empCodigo) VALUES (?, ?)", "ACAD", "A01")
        HConexLoginAtivo.UserID = "ACAD"
        HConexLoginAtivo.UsrNivel = 0
        HSIS.NroModulo = 3
        Assert.True(CR_f77Login(False, False, ""))
        Assert.True(CR_f77BootUp())
        Avisos.Clear()
        If Caixa Is Nothing Then Caixa = CR77Lib.oErr.CRL_Caixa
        CR77Lib.oErr.CRL_Caixa = Function(t As String, e As MsgBoxStyle, c As String)
                                     Avisos.Add(t)
                                     Return pResposta
                                 End Function
        Dim f As New PelmeRa.MDICSB
        VBLibrary.VB6Methods.Load6(f)
        f.Show()
        Dim idx As Integer = -1
        For i As Integer = 0 To f.cbEmpresa.Items.Count - 1
            If CStr(f.cbEmpresa.Items(i)).StartsWith("A01 - ") Then idx = i
        Next
        f.cbEmpresa.SelectedIndex = idx
        If HSIS.CodEmpresa <> "A01" Then Chama(f, "cbEmpresa_Click")
        Assert.Equal("A01", CR77Lib.P_EmpCargo)
        Return f
    End Function

    Private Shared Sub Chama(ByVal o As Object, ByVal sNome As String, ByVal ParamArray a() As Object)
        o.GetType().GetMethod(sNome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(o, a)
    End Sub

    ' The Cadastros menu item pIndex, as the user clicks it; returns the screen it opened.
    Private Shared Function Menu(Of T As Form)(ByVal mdi As PelmeRa.MDICSB, ByVal pIndex As Short) As T
        Chama(mdi, "mnuCadOpc_Click", pIndex)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Private Shared Sub Fecha(ByVal mdi As PelmeRa.MDICSB)
        For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If fm IsNot mdi Then fm.Close() : fm.Dispose()
        Next
        mdi.Dispose()
        CR77Lib.oErr.CRL_Caixa = Caixa
        Caixa = Nothing
    End Sub

    <Fact>
    Public Sub J11_Grupos_Inclui_Edita_Classes_Cargos_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        For Each t In {"CES_CLASSE_CARGO", "CES_CLASSE", "CES_GRUPO_ATIVIDADE", "CES_CARGO"}
            fConsulta("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Try
            Dim f = Menu(Of PelmeRa.f76Grupos)(mdi, 0)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.txCodGrupo.Text = "g1"
            f.txDenom.Text = "Grupo Um"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Equal("Grupo Um", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            Assert.Equal("G1", f.txCodGrupo.Text)
            f.txDenom.Text = "Grupo Alterado"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Equal("Grupo Alterado", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))

            ' print of the current group keeps the company filter
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76GruposImprime)().Single()
            imp.optOpc(1).Value = True
            imp.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("{CES_GRUPO_ATIVIDADE.CODEMPRESA} = 'A01' and {CES_GRUPO_ATIVIDADE.CODGRUPO} = 'G1'", sPag)

            ' classes of the group
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            Dim c As PelmeRa.f76GrupoClasses = PelmeRa.My.MyProject.Forms.f76GrupoClasses
            VBLibrary.VB6Methods.Load6(c)
            c.CR_CodGrupo = "G1" : c.CR_NomeGrupo = "Grupo Alterado" : c.CR_Exibe() : c.Show()
            c.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            c.txCodClasse.Text = "C1" : c.txNroPtsInf.Text = "10" : c.txNroPtsSup.Text = "20"
            c.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Equal("20", CStr(Valor("SELECT PontosSuperior FROM CES_CLASSE WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodClasse='C1'")))
            c.Close()

            ' a position linked to the class
            fConsulta("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', 'K1', 'Cargo Um', 0)")
            Dim g As PelmeRa.f76GrupoCargos = PelmeRa.My.MyProject.Forms.f76GrupoCargos
            VBLibrary.VB6Methods.Load6(g)
            g.CR_CodGrupo = "G1" : g.CR_NomeGrupo = "Grupo Alterado" : g.CR_Exibe() : g.Show()
            g.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            g.cbClasses.SelectedIndex = 0
            g.lblCargo.Caption = "K1"
            g.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Equal("C1", CStr(Valor("SELECT CodClasse FROM CES_CLASSE_CARGO WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodCargo='K1'")))
            g.Close()

            ' refused while classes use the group
            f.grGrade.Row = 1
            Chama(f, "grGrade_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.NotNull(Valor("SELECT CodGrupo FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))
            fConsulta("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = 'A01'")
            fConsulta("DELETE FROM CES_CLASSE WHERE CodEmpresa = 'A01'")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.Null(Valor("SELECT CodGrupo FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa='A01' AND CodGrupo='G1'"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
    <Fact>
    Public Sub J16_JobId_Lista_Inclui_Edita_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        fConsulta("DELETE FROM CES_JOBID WHERE CodigoJobId = ?", 7101)
        Try
            Dim f = Menu(Of PelmeRa.f77CadJobId)(mdi, 8)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.txCodigoJobId.Text = "7101"
            f.txDenominacao.Text = "Analista"
            f.txDescricao.Text = New String("a"c, 260) & "Faz analises"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True("Analista" = CStr(Valor("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = 7101")), String.Join("|", Avisos))
            f.txCodigoJobId.Text = "7101"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EDITA)
            Assert.Equal(New String("a"c, 260) & "Faz analises", f.txDescricao.Text)
            f.txDenominacao.Text = "Analista Sr"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Equal("Analista Sr", Valor("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = 7101"))
            f.txCodigoJobId.Text = "7101"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.Null(Valor("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = 7101"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
    ' The report stand-in's page that a print opened; closes it and returns its text.
    Private Shared Function Pagina() As String
        Application.DoEvents()
        Dim p = Application.OpenForms.OfType(Of RelatoriosStandIn.FPreviaRelatorio)().Single()
        Pagina = p.txPagina.Text
        p.Close()
    End Function

    <Fact>
    Public Sub J12_Cargos_Lista_Inclui_Edita_Imprime_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        fConsulta("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "A01")
        fConsulta("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', 'K0', 'Cargo Antigo', 0)")
        Try
            Dim f = Menu(Of PelmeRa.f76CargoCadastro)(mdi, 1)
            Assert.True("K0" = f.grGrade.TextMatrix(1, 0), String.Join("|", Avisos))
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.txCodCargo.Text = "K2"
            f.txDenom.Text = "Cargo Dois"
            f.txCodCBO.Text = "12345"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True("Cargo Dois" = CStr(Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa='A01' AND CodCargo='K2'")), String.Join("|", Avisos))
            Assert.Equal("K2", f.grGrade.TextMatrix(2, 0))
            f.grGrade.Row = 2
            Chama(f, "grGrade_DblClick")
            Assert.Equal("Cargo Dois", f.txDenom.Text)
            f.txDenom.Text = "Cargo Dois Sr"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Equal("Cargo Dois Sr", Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa='A01' AND CodCargo='K2'"))
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim sPag As String = Pagina()
            Assert.Contains("rccarg", sPag)
            Assert.Contains("{CES_CARGO.CodEmpresa} = 'A01'", sPag)
            ' only enabled positions when the box is ticked
            fConsulta("UPDATE CES_CARGO SET Habilitado = 1 WHERE CodEmpresa = 'A01' AND CodCargo = 'K0'")
            f.chkCargosAtivos.Value = 1
            Chama(f, "chkCargosAtivos_Click")
            Assert.Equal("K2", f.grGrade.TextMatrix(1, 0))
            f.chkCargosAtivos.Value = 0
            Chama(f, "chkCargosAtivos_Click")
            Assert.Equal("K0", f.grGrade.TextMatrix(1, 0))

            f.grGrade.Row = 2
            Chama(f, "grGrade_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.Null(Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa='A01' AND CodCargo='K2'"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
    ' Runs pAcao on the modal window of type T as soon as it is shown, then closes it.
    Private Shared Function NoModal(Of T As Form)(ByVal pAcao As Action(Of T)) As Timer
        Dim tm As New Timer With {.Interval = 200}
        Dim n As Integer = 0
        AddHandler tm.Tick, Sub()
                                n += 1
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                If f Is Nothing Then
                                    ' never shown: after 20 s any modal window is closed so the test ends
                                    If n < 100 Then Exit Sub
                                    tm.Stop()
                                    Avisos.Add("janela " & GetType(T).Name & " não apareceu")
                                    For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If fm.Modal Then fm.Close()
                                    Next
                                    Exit Sub
                                End If
                                tm.Stop()
                                Try
                                    pAcao(f)
                                    f.Close()
                                Catch ex As Exception
                                    Avisos.Add(ex.ToString())
                                    f.Dispose()
                                End Try
                            End Sub
        tm.Start()
        Return tm
    End Function

    <Fact>
    Public Sub J15_FuncoesGratificadas_Tabela_Valores_Imprime_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        fConsulta("DELETE FROM GRATIFICACAO WHERE gtfCodEmpresa = ?", "A01")
        fConsulta("DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = ?", "A01")
        fConsulta("DELETE FROM GRATIF_PESSOA WHERE gpsCodTabela = ?", "GA")
        Try
            Dim f = Menu(Of PelmeRa.f76TabGratificacao)(mdi, 6)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.txCodTabela.Text = "GA"
            f.txDenominacao.Text = "Chefias"
            f.txeDataVigencia.Text = "01/03/2026"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True("Chefias" = CStr(Valor("SELECT gtfDenominacao FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA' AND gtfDataVigencia='2026-03-01'")), String.Join("|", Avisos))
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            Assert.True(f.cmdGratificacoes.Enabled)

            Dim sErro As String = ""
            Dim tm = NoModal(Of PelmeRa.f76TabGratificacaoValores)(
                Sub(v)
                    Try
                        v.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
                        v.txCodGratificacao.Text = "F1"
                        v.txDenominacao.Text = "Chefe de setor"
                        v.txValor.Text = "150"
                        v.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
                    Catch ex As Exception
                        sErro = ex.ToString()
                    End Try
                End Sub)
            Chama(f, "cmdGratificacoes_Click")
            tm.Dispose()
            Assert.Equal("", sErro)
            Assert.True(150 = CDec(If(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa='A01' AND gvlCodTabela='GA' AND gvlCodGratificacao='F1'"), -1)), String.Join("|", Avisos))

            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabGratificacaoImp)().Single()
            imp.optOpc(1).Value = True
            imp.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("rctabg", sPag)
            Assert.Contains("{GRATIFICACAO.gtfCodEmpresa} = 'A01'", sPag)
            Assert.Contains("'GA'", sPag)

            ' refused while a person has a function of the table
            fConsulta("INSERT INTO GRATIF_PESSOA (gpsCodPessoa, gpsCodTabela, gpsDataVigencia, gpsCodGratificacao) VALUES (?, 'GA', '2026-03-01', 'F1')", 990101)
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.NotNull(Valor("SELECT gtfCodTabela FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA'"))
            fConsulta("DELETE FROM GRATIF_PESSOA WHERE gpsCodTabela = ?", "GA")
            f.grCot.Row = 1
            Chama(f, "grCot_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.Null(Valor("SELECT gtfCodTabela FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA'"))
            Assert.Null(Valor("SELECT gvlCodTabela FROM GRATIF_VALOR WHERE gvlCodEmpresa='A01' AND gvlCodTabela='GA'"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
    ' Group G1 of company A01 with class C1.
    Private Shared Sub GrupoComClasse()
        For Each t In {"CES_CLASSE_CARGO", "CES_CLASSE", "CES_GRUPO_ATIVIDADE"}
            fConsulta("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        fConsulta("INSERT INTO CES_GRUPO_ATIVIDADE (CodEmpresa, CodGrupo, Denominacao) VALUES ('A01', 'G1', 'Grupo Um')")
        fConsulta("INSERT INTO CES_CLASSE (CodEmpresa, CodGrupo, CodClasse, PontosInferior, PontosSuperior) VALUES ('A01', 'G1', 'C1', 0, '10')")
    End Sub

    <Fact>
    Public Sub J13_TabelaSalarial_Tabela_Vigencia_Ativa_Niveis_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        For Each t In {"CES_TABSAL_NIVEL", "CES_TABSAL_VIGENCIA", "CES_TABSAL_HEADER"}
            fConsulta("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Try
            Dim f = Menu(Of PelmeRa.f76TabelaSalarial)(mdi, 3)
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.txCodTabela.Text = "TS1"
            f.txDenominacao.Text = "Tabela Um"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True("Tabela Um" = CStr(Valor("SELECT Denominacao FROM CES_TABSAL_HEADER WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodTabela='TS1'")), String.Join("|", Avisos))

            ' a date for the table, then activate it
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1"))
            f.txeDtVigencia.Enabled = True
            f.txeDtVigencia.Text = "01/02/2026"
            Chama(f, "cmdIncluiVigencia_Click")
            Assert.True(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-02-01'") IsNot Nothing, String.Join("|", Avisos))
            Dim nData = f.tvTabSal.Nodes("TABTS1").Child
            Chama(f, "tvTabSal_NodeClick", nData)
            Chama(f, "cmdAtiva_Click")
            Assert.Equal(1, CInt(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-02-01'")))
            Assert.Contains("ATIVA", f.tvTabSal.Nodes("TABTS1").Child.Text)

            ' print of the current table and date
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1").Child)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabelaSalarialImp)().Single()
            imp.optOpc(1).Value = True
            imp.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("rctabs", sPag)
            Assert.Contains("'A01'", sPag)
            Assert.Contains("'TS1'", sPag)
            Assert.Contains("Date(2026,2,1)", sPag.Replace(" ", ""))

            ' levels generated from 1000 with a fixed step of 100
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1").Child)
            Chama(f, "cmdNiveis_Click")
            Dim n = Application.OpenForms.OfType(Of PelmeRa.f76TabSalNiveis)().Single()
            n.cbClasses.ListIndex = 0
            Chama(n, "cbClasses_Click")
            n.txNivel.Text = "1" : n.txValorInicial.Text = "1000" : n.txNroNiveis.Text = "3" : n.txDelta.Text = "100"
            n.optDelta(0).Value = True
            Chama(n, "cmdGera_Click")
            Assert.True(1200 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=3"), 0)), String.Join("|", Avisos))

            ' a level typed alone
            n.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            n.cbClasses.ListIndex = 0
            Chama(n, "cbClasses_Click")
            n.txNivel.Text = "4" : n.txValor.Text = "1500"
            n.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True(1500 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=4"), 0)), String.Join("|", Avisos))

            ' a percentage step of 5,5% with rounding to whole units (rounding screen, option 1)
            Dim tm0 = NoModal(Of PelmeRa.f76Arredondamento)(Sub(r)
                                                               r.optArredon(1).Value = True
                                                               Chama(r, "optArredon_Click", CShort(1))
                                                               Chama(r, "cmdOK_Click")
                                                           End Sub)
            Chama(n, "cmdOpcArred_Click")
            tm0.Dispose()
            n.cbClasses.ListIndex = 0
            Chama(n, "cbClasses_Click")
            n.txNivel.Text = "1" : n.txValorInicial.Text = "1000" : n.txNroNiveis.Text = "3" : n.txDelta.Text = CStr(0.055)
            n.optDelta(1).Value = True
            Chama(n, "cmdGera_Click")
            Assert.True(1113 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=3"), 0)), String.Join("|", Avisos))
            Assert.Null(Valor("SELECT ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TS1' AND CodClasse='C1' AND NroNivel=4"))
            n.Close()

            ' a second, inactive date is deleted alone
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTS1"))
            f.txeDtVigencia.Enabled = True
            f.txeDtVigencia.Text = "01/06/2026"
            Chama(f, "cmdIncluiVigencia_Click")
            Dim nova As VBLibrary.VB6Node = Nothing
            For Each nd As VBLibrary.VB6Node In f.tvTabSal.Nodes("TABTS1").Nodes
                If Not nd.Text.Contains("ATIVA") Then nova = nd
            Next
            Chama(f, "tvTabSal_NodeClick", nova)
            Dim tm = NoModal(Of PelmeRa.f76TabSalExclui)(Sub(x)
                                                            x.optExclusao(1).Value = True
                                                            Chama(x, "cmdExclui_Click")
                                                        End Sub)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            tm.Dispose()
            Assert.Null(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-06-01'"))
            Assert.NotNull(Valor("SELECT Ativa FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TS1' AND DataVigencia='2026-02-01'"))
        Finally
            CR77Lib.I_ModoArredonda = 0
            Fecha(mdi)
        End Try
    End Sub
    <Fact>
    Public Sub J14_TabReferencia_Tabela_Vigencia_Ativa_Niveis_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        GrupoComClasse()
        For Each t In {"CES_TABREF_NIVEL", "CES_TABREF_VIGENCIA", "CES_TABREF_HEADER", "CES_TABREF_PARAMETRO"}
            fConsulta("DELETE FROM " & t & " WHERE CodEmpresa = ?", "A01")
        Next
        Try
            Dim f = Menu(Of PelmeRa.f76TabReferencia)(mdi, 4)
            f.cbGrupos.ListIndex = 1
            Chama(f, "cbGrupos_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.txCodTabela.Text = "TR1"
            f.txDenominacao.Text = "Referencia Um"
            ' the number of levels per class must be odd
            f.txNroNiveis.Text = "4"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.Null(Valor("SELECT Denominacao FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
            f.txNroNiveis.Text = "3"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True(3 = CInt(If(Valor("SELECT NroNiveisPorClasse FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodTabela='TR1'"), 0)), String.Join("|", Avisos))

            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1"))
            f.txeDtVigencia.Enabled = True
            f.txeDtVigencia.Text = "01/02/2026"
            Chama(f, "cmdIncluiVigencia_Click")
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            Chama(f, "cmdAtiva_Click")
            Assert.True(1 = CInt(If(Valor("SELECT Ativa FROM CES_TABREF_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TR1' AND DataVigencia='2026-02-01'"), 0)), String.Join("|", Avisos))

            ' print of the current table and date
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabReferenciaImp)().Single()
            imp.optOpc(1).Value = True
            imp.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim sPag As String = Pagina()
            imp.Close()
            Assert.Contains("rctbrf", sPag)
            Assert.Contains("'A01'", sPag)
            Assert.Contains("'TR1'", sPag)
            Assert.Contains("Date(2026,2,1)", sPag.Replace(" ", ""))

            ' a level typed for class C1
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1").Child)
            Dim sErro As String = ""
            Dim tm = NoModal(Of PelmeRa.f76TabRefNiveisNv)(
                Sub(n)
                    Try
                        n.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
                        n.cbClasses.ListIndex = 0
                        Chama(n, "cbClasses_Click")
                        n.txNivel.Text = "1" : n.txValor.Text = "2500" : n.txDelta.Text = "0"
                        n.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
                        ' RTG parameters: defaults made for the 3 levels, the first one changed
                        Dim tp = NoModal(Of PelmeRa.f76TabRefParametros)(
                            Sub(pr)
                                pr.grCot.Row = 1
                                Chama(pr, "grCot_Click")
                                pr.txValor.Text = "10"
                                pr.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
                            End Sub)
                        Chama(n, "cmdParametros_Click")
                        tp.Dispose()
                    Catch ex As Exception
                        sErro = ex.ToString()
                    End Try
                End Sub)
            Chama(f, "cmdNiveis_Click")
            tm.Dispose()
            Assert.Equal("", sErro)
            Assert.True(2500 = CDbl(If(Valor("SELECT ValorNivel FROM CES_TABREF_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TR1' AND CodClasse='C1' AND NroNivel=1"), 0)), String.Join("|", Avisos))
            Assert.Equal(3, CInt(Valor("SELECT COUNT(*) FROM CES_TABREF_PARAMETRO WHERE CodEmpresa='A01' AND CodGrupo='G1' AND CodTabela='TR1'")))
            Assert.True(10 = CDbl(If(Valor("SELECT Percentual FROM CES_TABREF_PARAMETRO WHERE CodEmpresa='A01' AND CodTabela='TR1' AND nroParametro=1"), 0)), String.Join("|", Avisos))

            ' the whole table goes
            Chama(f, "tvTabSal_NodeClick", f.tvTabSal.Nodes("TABTR1"))
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.Null(Valor("SELECT CodTabela FROM CES_TABREF_HEADER WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
            Assert.Null(Valor("SELECT CodTabela FROM CES_TABREF_VIGENCIA WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
            Assert.Null(Valor("SELECT CodTabela FROM CES_TABREF_NIVEL WHERE CodEmpresa='A01' AND CodTabela='TR1'"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
    <Fact>
    Public Sub J17_SolicAltSalarial_Inclui_Filtra_Edita_Exclui()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        fConsulta("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado IN (990171, 990172)")
        fConsulta("DELETE FROM MATRICULA_EXTERNA WHERE mteCodPessoa IN (990171, 990172)")
        fConsulta("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = 990172")
        fConsulta("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "A01")
        fConsulta("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = ?", "A01")
        fConsulta("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES ('A01', 'K7', 'Analista', 0)")
        fConsulta("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffNivelSalarial, pffValorSalario) VALUES (990172, 'K7', 0, 3000)")
        For Each c In {990171, 990172}
            fConsulta("INSERT INTO MATRICULA_EXTERNA (mteCodPessoa, mteCodEmpresa, mteCandidato, mteNroMatrExterno, mteNroFilial, mteNomeExtenso) VALUES (?, 'A01', 0, ?, 1, ?)", c, c - 990000, "Pessoa " & c)
        Next
        Try
            Dim f = Menu(Of PelmeRa.f77CadSolicAltSalarial)(mdi, 9)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            f.CRMATR1.CR_SetPessoa(990171)
            f.CRMATR2.CR_SetPessoa(990172)
            Assert.True("K7" = f.txCargo.Text, String.Join("|", Avisos))
            Assert.True(f.txSalario.Visible)
            f.txSalario.Text = "3500"
            f.txObservacao.Text = "Promocao"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True(3500 = CDbl(If(Valor("SELECT sasSalario FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitante = 990171 AND sasCodRequisitado = 990172 AND sasSituacao = 0"), 0)), String.Join("|", Avisos))

            ' open requests listed; a start date after the end date is refused
            f.cbSelSituacao.ListIndex = 0
            Chama(f, "cmdBusca_Click")
            Assert.Equal("990171", f.grGrid.TextMatrix(1, 5))
            f.mskDataIni(0).Text = "01/02/2026" : f.mskDataFim(0).Text = "01/01/2026"
            Avisos.Clear()
            Chama(f, "cmdBusca_Click")
            Assert.Single(Avisos)
            f.mskDataIni(0).Text = "" : f.mskDataFim(0).Text = ""

            f.grGrid.Row = 1 : f.grGrid.RowSel = 1
            Chama(f, "grGrid_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EDITA)
            f.txSalario.Text = "3600"
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            Assert.True(3600 = CDbl(If(Valor("SELECT sasSalario FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitante = 990171 AND sasCodRequisitado = 990172"), 0)), String.Join("|", Avisos))

            Chama(f, "cmdBusca_Click")
            f.grGrid.Row = 1 : f.grGrid.RowSel = 1
            Chama(f, "grGrid_Click")
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            Assert.Null(Valor("SELECT sasSalario FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitante = 990171 AND sasCodRequisitado = 990172"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
    <Fact>
    Public Sub J17_EscolhaDaEmpresa_OferecePedidosAbertos()
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        fConsulta("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990173")
        fConsulta("INSERT INTO SOLIC_ALTERACAO_SALARIO (sasCodRequisitante, sasCodRequisitado, sasDataRequisicao, sasSituacao, sasSalario) VALUES (990171, 990173, '2026-12-01', 0, 10)")
        Dim mdi As PelmeRa.MDICSB = Nothing
        Try
            mdi = Inicia(MsgBoxResult.Yes)
            Assert.Contains(Avisos, Function(a) a.StartsWith("Existem solicitações de alteração salarial!"))
            Dim f = Application.OpenForms.OfType(Of PelmeRa.f77CadSolicAltSalarial)().Single()
            Dim achou As Boolean = False
            For i As Integer = 1 To f.grGrid.Rows - 1
                If f.grGrid.TextMatrix(i, 6) = "990173" Then achou = True
            Next
            Assert.True(achou)
        Finally
            fConsulta("DELETE FROM SOLIC_ALTERACAO_SALARIO WHERE sasCodRequisitado = 990173")
            If mdi IsNot Nothing Then Fecha(mdi)
        End Try
    End Sub
End Class
