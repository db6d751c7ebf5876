Imports CR77LibLogin

' Salários menu (J18–J23): each screen opened from the main window's menu, behind the licence check.
Public Class SalariosTests

    Private Shared Sub Executa(ByVal sSql As String, ByVal ParamArray v() As Object)
        CR77LibLogin.fConsulta(sSql, v)
    End Sub

    Private Shared Function Valor(ByVal sSql As String, ByVal ParamArray v() As Object) As Object
        Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta(sSql, v)
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    Private Shared ReadOnly Avisos As New List(Of String)

    ' Company B01 and user ADMSAL in the main window; message boxes are noted and answered pResposta.
    Private Shared Function Inicia(ByVal pResposta As MsgBoxResult) As PelmeRa.MDICSB
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Executa("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "B01", "Empresa Salarios")
        Executa("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel) VALUES (?, ?, ?, ?, ?)",
                "ADMSAL", "ADMSAL", 0, "Nivel 0", "")
        Executa("REPLACE INTO CR_USUARIO_EMPRESA (usrCodigo, empCodigo) VALUES (?, ?)", "ADMSAL", "B01")
        HConexLoginAtivo.UserID = "ADMSAL"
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
        For i As Integer = 0 To f.cbEmpresa.Items.Count - 1
            If CStr(f.cbEmpresa.Items(i)) = "B01 - Empresa Salarios" Then f.cbEmpresa.SelectedIndex = i
        Next
        If HSIS.CodEmpresa <> "B01" Then
            GetType(PelmeRa.MDICSB).GetMethod("cbEmpresa_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        End If
        Assert.Equal("B01", CR77Lib.P_EmpCargo)
        Return f
    End Function

    ' Clicks Salários > item iIndex, as the menu does, and returns the screen it opened.
    Private Shared Function AbreMenu(Of T As Form)(ByVal mdi As PelmeRa.MDICSB, ByVal iIndex As Short) As T
        GetType(PelmeRa.MDICSB).GetMethod("mnuSalOpc_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mdi, New Object() {iIndex})
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Private Shared Function Pagina() As String
        Application.DoEvents()
        Dim p As RelatoriosStandIn.FPreviaRelatorio = Application.OpenForms.OfType(Of RelatoriosStandIn.FPreviaRelatorio)().LastOrDefault()
        If p Is Nothing Then Return ""
        Pagina = p.Text & vbLf & p.txPagina.Text
        p.Close()
    End Function

    Private Shared Sub Clica(ByVal tb As CRToolBar80.CRTBAR, ByVal sBotao As String)
        CType(tb.Controls(0), ToolStrip).Items(sBotao).PerformClick()
        Application.DoEvents()
    End Sub

    ' Group G1 of B01 with table TB1 active since 2026-01-01: class CL1 (cargos CG1 and CG2) at
    ' 1000/1100/1200, class CL2 (cargo CG3) at 2000/2200.
    Private Shared Sub Tabela()
        For Each t As String In {"CES_GRUPO_ATIVIDADE", "CES_CARGO", "CES_CLASSE_CARGO", "CES_TABSAL_HEADER", "CES_TABSAL_VIGENCIA", "CES_TABSAL_NIVEL"}
            Executa("DELETE FROM " & t & " WHERE CodEmpresa = ?", "B01")
        Next
        Executa("INSERT INTO CES_GRUPO_ATIVIDADE (CodEmpresa, CodGrupo, Denominacao) VALUES ('B01', 'G1', 'Administrativo')")
        For Each c As String() In {New String() {"CL1", "CG1", "Auxiliar"}, New String() {"CL1", "CG2", "Assistente"}, New String() {"CL2", "CG3", "Analista"}}
            Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao) VALUES ('B01', ?, ?)", c(1), c(2))
            Executa("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES ('B01', 'G1', ?, ?)", c(0), c(1))
        Next
        Executa("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela) VALUES ('B01', 'G1', 'TB1')")
        Executa("INSERT INTO CES_TABSAL_VIGENCIA (Ativa, CodEmpresa, CodGrupo, CodTabela, DataVigencia) VALUES (1, 'B01', 'G1', 'TB1', '2026-01-01')")
        For Each n As Object() In {New Object() {"CL1", 1, 1000.0}, New Object() {"CL1", 2, 1100.0}, New Object() {"CL1", 3, 1200.0}, New Object() {"CL2", 1, 2000.0}, New Object() {"CL2", 2, 2200.0}}
            Executa("INSERT INTO CES_TABSAL_NIVEL (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel) VALUES ('B01', 'G1', 'TB1', '2026-01-01', ?, ?, ?)", n(0), n(1), n(2))
        Next
    End Sub

    ' J18: the bands of each class and cargo of the group's active table; print.
    <Fact>
    Public Sub J18_FaixasSalariais_MostraFaixasEImprime()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Ok)
        Try
            Tabela()
            Dim f As PelmeRa.f76FaixasSalariais = AbreMenu(Of PelmeRa.f76FaixasSalariais)(mdi, 0)
            f.cbGrupos.ListIndex = 1
            Dim g = f.grGrade
            Dim linhas As New List(Of String)
            For r As Integer = 1 To g.Rows - 1
                Dim s As String = ""
                For c As Integer = 0 To g.Cols - 1
                    s &= g.TextMatrix(r, c) & "|"
                Next
                If s.Replace("|", "") <> "" Then linhas.Add(s)
            Next
            ' The class row carries the bands; the class's other cargos follow it by name.
            Assert.Equal({"CL1|Assistente|1.000,00|1.100,00|1.200,00|", "|Auxiliar||||", "||||||", "CL2|Analista|2.000,00|2.200,00||"}, linhas)
            Assert.Empty(Avisos)
            Clica(f.CRTBAR1, "IMPRIME")
            Dim s2 As String = Pagina()
            Assert.Contains("rcfscc", s2)
            Assert.Contains("{CES_TABSAL_NIVEL.CodEmpresa} = 'B01' AND {CES_TABSAL_NIVEL.CodGrupo} = 'G1'", s2)
            f.Close()
        Finally
            mdi.Dispose()
        End Try
    End Sub

End Class
