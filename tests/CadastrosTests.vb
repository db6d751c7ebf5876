Imports CR77LibLogin
Imports CRToolBar80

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
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                tm.Stop()
                                Try
                                    pAcao(f)
                                    f.Close()
                                Catch ex As Exception
                                    IO.File.AppendAllText("/tmp/cad/trace.txt", ex.ToString())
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
            IO.File.AppendAllText("/tmp/cad/trace.txt", "1 " & vbLf)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.INCLUI)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "2 " & vbLf)
            f.txCodTabela.Text = "GA"
            IO.File.AppendAllText("/tmp/cad/trace.txt", "3 " & vbLf)
            f.txDenominacao.Text = "Chefias"
            IO.File.AppendAllText("/tmp/cad/trace.txt", "4 " & vbLf)
            f.txeDataVigencia.Text = "01/03/2026"
            IO.File.AppendAllText("/tmp/cad/trace.txt", "5 " & vbLf)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "6 " & vbLf)
            Assert.True("Chefias" = CStr(Valor("SELECT gtfDenominacao FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA' AND gtfDataVigencia='2026-03-01'")), String.Join("|", Avisos))
            IO.File.AppendAllText("/tmp/cad/trace.txt", "7 " & vbLf)
            f.grCot.Row = 1
            IO.File.AppendAllText("/tmp/cad/trace.txt", "8 " & vbLf)
            Chama(f, "grCot_Click")
            IO.File.AppendAllText("/tmp/cad/trace.txt", "9 " & vbLf)
            Assert.True(f.cmdGratificacoes.Enabled)

            Dim sErro As String = ""
            IO.File.AppendAllText("/tmp/cad/trace.txt", "10 " & vbLf)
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
            IO.File.AppendAllText("/tmp/cad/trace.txt", "11 " & vbLf)
            Chama(f, "cmdGratificacoes_Click")
            tm.Dispose()
            IO.File.AppendAllText("/tmp/cad/trace.txt", "12 " & vbLf)
            Assert.Equal("", sErro)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "13 " & vbLf)
            Assert.True(150 = CDec(If(Valor("SELECT gvlValorGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa='A01' AND gvlCodTabela='GA' AND gvlCodGratificacao='F1'"), -1)), String.Join("|", Avisos))

            IO.File.AppendAllText("/tmp/cad/trace.txt", "14 " & vbLf)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            Dim imp = Application.OpenForms.OfType(Of PelmeRa.f76TabGratificacaoImp)().Single()
            IO.File.AppendAllText("/tmp/cad/trace.txt", "15 " & vbLf)
            imp.optOpc(1).Value = True
            IO.File.AppendAllText("/tmp/cad/trace.txt", "16 " & vbLf)
            imp.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.IMPRIME)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "17 " & vbLf)
            Dim sPag As String = Pagina()
            IO.File.AppendAllText("/tmp/cad/trace.txt", "18 " & vbLf)
            imp.Close()
            IO.File.AppendAllText("/tmp/cad/trace.txt", "19 " & vbLf)
            Assert.Contains("rctabg", sPag)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "20 " & vbLf)
            Assert.Contains("{GRATIFICACAO.gtfCodEmpresa} = 'A01'", sPag)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "21 " & vbLf)
            Assert.Contains("'GA'", sPag)

            ' refused while a person has a function of the table
            IO.File.AppendAllText("/tmp/cad/trace.txt", "22 " & vbLf)
            fConsulta("INSERT INTO GRATIF_PESSOA (gpsCodPessoa, gpsCodTabela, gpsDataVigencia, gpsCodGratificacao) VALUES (?, 'GA', '2026-03-01', 'F1')", 990101)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "23 " & vbLf)
            f.grCot.Row = 1
            IO.File.AppendAllText("/tmp/cad/trace.txt", "24 " & vbLf)
            Chama(f, "grCot_Click")
            IO.File.AppendAllText("/tmp/cad/trace.txt", "25 " & vbLf)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "26 " & vbLf)
            Assert.NotNull(Valor("SELECT gtfCodTabela FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA'"))
            IO.File.AppendAllText("/tmp/cad/trace.txt", "27 " & vbLf)
            fConsulta("DELETE FROM GRATIF_PESSOA WHERE gpsCodTabela = ?", "GA")
            IO.File.AppendAllText("/tmp/cad/trace.txt", "28 " & vbLf)
            f.grCot.Row = 1
            IO.File.AppendAllText("/tmp/cad/trace.txt", "29 " & vbLf)
            Chama(f, "grCot_Click")
            IO.File.AppendAllText("/tmp/cad/trace.txt", "30 " & vbLf)
            f.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EXCLUI)
            IO.File.AppendAllText("/tmp/cad/trace.txt", "31 " & vbLf)
            Assert.Null(Valor("SELECT gtfCodTabela FROM GRATIFICACAO WHERE gtfCodEmpresa='A01' AND gtfCodTabela='GA'"))
            IO.File.AppendAllText("/tmp/cad/trace.txt", "32 " & vbLf)
            Assert.Null(Valor("SELECT gvlCodTabela FROM GRATIF_VALOR WHERE gvlCodEmpresa='A01' AND gvlCodTabela='GA'"))
        Finally
            Fecha(mdi)
        End Try
    End Sub
End Class
