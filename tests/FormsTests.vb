' Every screen of the program opens (designers, split files, resources), and the toolbar handlers
' added to the registration screens write and delete through their data classes.
Public Class FormsTests

    ' Settings, connection, company T01, the session's user and the main window, as Sub Main goes
    ' on behind the licence check; message boxes answer pResposta.
    Private Shared Function Inicia(ByVal pResposta As MsgBoxResult) As PelmeRa.MDICSB
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        fConsulta("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "T01", "Empresa Teste")
        fConsulta("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel) VALUES (?, ?, ?, ?, ?)",
                  "ADMIN", "ADMIN", 0, "Nivel 0", "")
        fConsulta("REPLACE INTO CR_USUARIO_EMPRESA (usrCodigo, empCodigo) VALUES (?, ?)", "ADMIN", "T01")
        HConexLoginAtivo.UserID = "ADMIN"
        HConexLoginAtivo.UsrNivel = 0
        HSIS.NroModulo = 3
        Assert.True(CR_f77Login(False, False, ""))
        Assert.True(CR_f77BootUp())
        CR77Lib.oErr.CRL_Caixa = Function(t As String, e As MsgBoxStyle, c As String) pResposta
        Dim f As New PelmeRa.MDICSB
        VBLibrary.VB6Methods.Load6(f)
        Dim idx As Integer = -1
        For i As Integer = 0 To f.cbEmpresa.Items.Count - 1
            If CStr(f.cbEmpresa.Items(i)) = "T01 - Empresa Teste" Then idx = i
        Next
        f.cbEmpresa.SelectedIndex = idx
        If HSIS.CodEmpresa <> "T01" Then
            GetType(PelmeRa.MDICSB).GetMethod("cbEmpresa_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        End If
        Assert.Equal("T01", CR77Lib.P_EmpCargo)
        Return f
    End Function

    ' Closes any window that a screen opens modally while it loads.
    Private Shared Function FechaModais(ByVal pManter As List(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If fm.Modal AndAlso Not pManter.Contains(fm) Then fm.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub TodasAsTelas_AbremEFecham()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Ok)
        Dim manter As New List(Of Form) From {mdi}
        Dim t As Timer = FechaModais(manter)
        Dim falhas As New List(Of String)
        Dim tipos = GetType(PelmeRa.MDICSB).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso x IsNot GetType(PelmeRa.MDICSB) AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing).ToList()
        Assert.True(tipos.Count >= 60, "screens found: " & tipos.Count)
        ' Mono hands an exception thrown in Load or in a window message to this event instead of to Show.
        Dim atual As String = ""
        Dim erroJanela As Threading.ThreadExceptionEventHandler = Sub(s, e) falhas.Add(atual & ": " & e.Exception.Message)
        AddHandler Application.ThreadException, erroJanela
        Try
            For Each tipo In tipos
                Dim f As Form = Nothing
                atual = tipo.Name
                Try
                    f = CType(Activator.CreateInstance(tipo), Form)
                    f.Show()
                    Application.DoEvents()
                Catch ex As Exception
                    falhas.Add(tipo.Name & ": " & If(ex.InnerException, ex).Message)
                Finally
                    ' A screen without a close box is left through its toolbar's Sair, as its user does.
                    Dim barra = If(f Is Nothing OrElse f.ControlBox, Nothing, TryCast(f.GetType().GetField("_CRTBAR1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(f), CRToolBar80.CRTBAR))
                    If barra IsNot Nothing AndAlso Not f.IsDisposed Then barra.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.SAI)
                    If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close() : f.Dispose()
                End Try
            Next
        Finally
            RemoveHandler Application.ThreadException, erroJanela
            t.Stop()
            mdi.Close()
        End Try
        Assert.True(falhas.Count = 0, String.Join(Environment.NewLine, falhas))
    End Sub

    <Fact>
    Public Sub JobId_Inclui_Edita_Exclui_PelaBarra()
        Dim mdi As PelmeRa.MDICSB = Inicia(MsgBoxResult.Yes)
        fConsulta("DELETE FROM CES_JOBID WHERE CodigoJobId = ?", 901)
        Dim f As New PelmeRa.f77CadJobId
        Try
            f.Show()
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.INCLUI)
            f.txCodigoJobId.Text = "901"
            f.txDenominacao.Text = "Analista"
            f.txDescricao.Text = New String("a"c, 300) & "fim"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.SALVA)
            Dim rs = fConsulta("SELECT Denominacao, Descricao1, Descricao2 FROM CES_JOBID WHERE CodigoJobId = ?", 901)
            Assert.False(rs.EOF)
            Assert.Equal("Analista", rs.Fields("Denominacao").Value)
            Assert.Equal(250, CStr(rs.Fields("Descricao1").Value).Length)
            Assert.EndsWith("fim", CStr(rs.Fields("Descricao2").Value))

            ' the same code again is refused as an insert
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.INCLUI)
            f.txCodigoJobId.Text = "901"
            f.txDenominacao.Text = "Outro"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.SALVA)
            Assert.Equal("Analista", fConsulta("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = ?", 901).Fields("Denominacao").Value)

            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CANCELA)
            f.txCodigoJobId.Text = "901"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.EDITA)
            f.txDenominacao.Text = "Analista Sr"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.SALVA)
            Assert.Equal("Analista Sr", fConsulta("SELECT Denominacao FROM CES_JOBID WHERE CodigoJobId = ?", 901).Fields("Denominacao").Value)

            f.txCodigoJobId.Text = "901"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.EXCLUI)
            Assert.True(fConsulta("SELECT * FROM CES_JOBID WHERE CodigoJobId = ?", 901).EOF)
        Finally
            f.Close()
            mdi.Close()
        End Try
    End Sub
End Class
