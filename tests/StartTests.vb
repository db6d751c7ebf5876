' Start and main window (J01/J02): the tests begin behind the licence check, as Sub Main would
' go on after it.
Public Class StartTests

    Private Shared Sub Executa(ByVal sSql As String, ByVal ParamArray v() As Object)
        CR77LibLogin.fConsulta(sSql, v)
    End Sub

    ' Settings, connection, a company and a user allowed to use it, the session's user, boot-up and
    ' the main window; then the company is picked in its company picker.
    Private Shared Function AbreMDIComEmpresa(ByVal sUsuario As String, ByVal iNivel As Short) As PelmeRa.MDICSB
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Executa("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "T01", "Empresa Teste")
        Executa("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel) VALUES (?, ?, ?, ?, ?)",
                sUsuario, sUsuario, CInt(iNivel), "Nivel " & iNivel, "")
        Executa("REPLACE INTO CR_USUARIO_EMPRESA (usrCodigo, empCodigo) VALUES (?, ?)", sUsuario, "T01")

        HConexLoginAtivo.UserID = sUsuario
        HConexLoginAtivo.UsrNivel = iNivel
        HSIS.NroModulo = 3
        Assert.True(CR_f77Login(False, False, ""))
        Assert.True(CR_f77BootUp())

        Dim f As New PelmeRa.MDICSB
        VBLibrary.VB6Methods.Load6(f)
        Assert.True(f.picSelEmp.Visible)
        Dim idx As Integer = -1
        For i As Integer = 0 To f.cbEmpresa.Items.Count - 1
            If CStr(f.cbEmpresa.Items(i)) = "T01 - Empresa Teste" Then idx = i
        Next
        Assert.True(idx >= 0, "company not listed for " & sUsuario)
        f.cbEmpresa.SelectedIndex = idx
        If HSIS.CodEmpresa <> "T01" Then
            GetType(PelmeRa.MDICSB).GetMethod("cbEmpresa_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        End If
        Assert.Equal("T01", HSIS.CodEmpresa)
        Assert.Equal("Empresa Teste", HSIS.NomeEmpresa)
        Assert.Equal("T01", CR77Lib.P_EmpCargo)
        Return f
    End Function

    <Fact>
    Public Sub Administrador_EscolheEmpresa_MenusHabilitados()
        Dim f As PelmeRa.MDICSB = AbreMDIComEmpresa("ADMTESTE", 0)
        Try
            Assert.True(f.mnuCadastros.Enabled)
            Assert.True(f.mnuSalarios.Enabled)
            Assert.True(f.mnuRelat.Enabled)
            Assert.False(f.picSelEmp.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UsuarioSemPrivilegios_EscolheEmpresa_MenusDesabilitados()
        Dim f As PelmeRa.MDICSB = AbreMDIComEmpresa("SEMPRIV", 5)
        Try
            Assert.Equal(CShort(5), HSIS.UsrNivel)
            Assert.False(f.mnuCadastros.Enabled)
            Assert.False(f.mnuSalarios.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IniciaEmpresa_TabelasCompartilhadas()
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Executa("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "T02", "Filha Teste")
        Executa("REPLACE INTO CR_EMPRESA_COMPARTILHA (empCodEmpresa, ecpCargo, ecpTabSalar) VALUES (?, ?, ?)", "T02", "T01", "T01")
        HSIS.CodEmpresa = "T02"
        Assert.True(CR_f77IniciaEmpresa())
        ' Cargos and salary tables come from T01; what has no owner recorded stays with T02.
        Assert.Equal("T01", CR77Lib.P_EmpCargo)
        Assert.Equal("T01", CR77Lib.P_EmpTabSalar)
        Assert.Equal("T02", CR77Lib.P_EmpLotac)
    End Sub

    <Fact>
    Public Sub ChavesDeLicenca_Recusadas()
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Assert.False(fVerificaChaveCripto())
        Assert.False(fBuscaChaveClienteNaMitadex())
    End Sub

    ' ---- The main window's own jobs (J03-J10): company F01, administrator FADM ----

    ' The main window behind the licence check with company F01 picked; the library's message
    ' boxes answer pResposta.
    Private Shared Function AbreMDIF01(ByVal pResposta As MsgBoxResult) As PelmeRa.MDICSB
        ' windows and a lock left by earlier tests
        For Each fm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            fm.Dispose()
        Next
        CR77Lib.I_ModBloqInatRestAcesso = False
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Executa("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "F01", "Empresa F")
        Executa("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel, usrMostraTitulo, usrGeraTrilha, usrTempoInatividade, usrRestricaoHorario)" &
                " VALUES (?, ?, ?, ?, ?, 0, 1, 0, 0)", "FADM", "FADM", 0, "Nivel 0", "")
        Executa("DELETE FROM CR_USUARIO_HORARIO WHERE usrCodigo = ?", "FADM")
        HConexLoginAtivo.UserID = "FADM"
        HConexLoginAtivo.UsrNivel = 0
        HSIS.NroModulo = 3
        Assert.True(CR_f77Login(False, False, ""))
        Assert.True(CR_f77BootUp())
        CR77Lib.oErr.CRL_Caixa = Function(t As String, e As MsgBoxStyle, c As String) pResposta
        Dim f As New PelmeRa.MDICSB
        VBLibrary.VB6Methods.Load6(f)
        f.cbEmpresa.SelectedIndex = f.cbEmpresa.Items.IndexOf("F01 - Empresa F")
        If HSIS.CodEmpresa <> "F01" Then
            GetType(PelmeRa.MDICSB).GetMethod("cbEmpresa_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        End If
        Assert.Equal("F01", HSIS.CodEmpresa)
        Assert.False(f.picSelEmp.Visible)
        Return f
    End Function

    ' Runs pAcao while a timer answers each modal window that opens: pResponde gets it (its title
    ' is kept in the list returned); one still open on the next tick is closed.
    Private Shared Function ComModais(ByVal pAcao As Action, ByVal pResponde As Action(Of Form)) As List(Of String)
        Dim vistos As New List(Of Form), titulos As New List(Of String)
        Dim t As New Timer With {.Interval = 250}
        AddHandler t.Tick, Sub()
                               For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not fm.Modal Then Continue For
                                   If vistos.Contains(fm) Then
                                       fm.Close()
                                   Else
                                       vistos.Add(fm) : titulos.Add(fm.Text)
                                       pResponde(fm)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            pAcao()
        Finally
            t.Stop() : t.Dispose()
        End Try
        Return titulos
    End Function

    ' The message boxes from here on answer pResposta; their titles go into the list returned.
    Private Shared Function Caixas(ByVal pResposta As MsgBoxResult) As List(Of String)
        Dim titulos As New List(Of String)
        CR77Lib.oErr.CRL_Caixa = Function(t As String, e As MsgBoxStyle, c As String)
                                     titulos.Add(c)
                                     Return pResposta
                                 End Function
        Return titulos
    End Function

    ' Presses the window's button whose caption is one of pTextos (a message box's Yes/No ...).
    Private Shared Sub Aperta(ByVal fm As Control, ByVal ParamArray pTextos() As String)
        For Each c As Control In fm.Controls
            If TypeOf c Is Button AndAlso pTextos.Contains(c.Text.Replace("&", "")) Then CType(c, Button).PerformClick() : Return
            Aperta(c, pTextos)
        Next
    End Sub

    Private Shared Function Valor(ByVal sSql As String, ByVal ParamArray v() As Object) As Object
        Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta(sSql, v)
        If rs.EOF Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    <Fact>
    Public Sub J03_SelecaoEmpresa_RecusadaComTelaAberta()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Dim tela As Form = Nothing
        Try
            ' with a screen open the picker stays closed and the menus as they are
            tela = New Form With {.MdiParent = f}
            tela.Show()
            tela.Activate()
            Application.DoEvents()
            Dim titulos = Caixas(MsgBoxResult.Ok)
            f.mnuArqOpc(0).PerformClick()
            Assert.Equal(New String() {"Seleção"}, titulos.ToArray())
            Assert.False(f.picSelEmp.Visible)
            Assert.True(f.mnuCadastros.Enabled)
            ' with none, the picker opens and the module's menus wait for the company
            tela.Close()
            Application.DoEvents()
            f.mnuArqOpc(0).PerformClick()
            Assert.True(f.picSelEmp.Visible)
            Assert.False(f.mnuCadastros.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J04_TrocaSenha_RegistraNaAuditoria()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Executa("DELETE FROM CR_AUDITORIA WHERE empresa = ? AND texto = ?", "F01", "Troca de Senha")
            ComModais(Sub() f.mnuArqOpc(2).PerformClick(),
                      Sub(fm)
                          fm.Controls("txt1").Text = "velha" : fm.Controls("txt2").Text = "nova" : fm.Controls("txt3").Text = "nova"
                          Aperta(fm, "OK")
                      End Sub)
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND usuario = ? AND texto = ?", "F01", "FADM", "Troca de Senha")))
            ' cancelled: nothing is recorded
            ComModais(Sub() f.mnuArqOpc(2).PerformClick(), Sub(fm) Aperta(fm, "Cancelar"))
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND usuario = ? AND texto = ?", "F01", "FADM", "Troca de Senha")))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J05_BloqueiaEDesbloqueiaPeloMenu()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            f.mnuArqOpc(3).PerformClick()
            Assert.Equal("BLOQUEADO", f.stBar.Panels(3).Text)
            Assert.False(f.mnuCadastros.Enabled)
            Assert.False(f.mnuArqOpc(0).Enabled)
            ' locked, the module does not close
            Dim titulos = Caixas(MsgBoxResult.Ok)
            f.mnuArqOpc(6).PerformClick()
            Assert.Equal(New String() {"Aviso"}, titulos.ToArray())
            Assert.False(f.IsDisposed)
            ' unlocking asks the same user to sign in again
            ComModais(Sub() f.mnuArqOpc(3).PerformClick(), Sub(fm) Aperta(fm, "OK"))
            Assert.Equal("ATIVO", f.stBar.Panels(3).Text)
            Assert.True(f.mnuCadastros.Enabled)
            Assert.True(f.mnuArqOpc(0).Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J05_Timer1_BloqueiaForaDoHorario()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' a user below administrator, allowed only at a time of day already gone
            HSIS.UsrNivel = 1
            Executa("REPLACE INTO CR_USUARIO_HORARIO (usrCodigo, diaSemana, horaInicio, horaFim) VALUES (?, ?, ?, ?)", "FADM", CInt(Weekday(Now)), "00:00", "00:00")
            CR77Lib.I_RestricaoHorario = 1
            CR77Lib.I_ProcGeracaoAtivo = 0
            Executa("DELETE FROM CR_AUDITORIA WHERE empresa = ? AND texto LIKE ?", "F01", "Módulo%")
            Dim tick = GetType(PelmeRa.MDICSB).GetMethod("Timer1_Timer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' the sign-in that follows is cancelled: the module stays locked
            ComModais(Sub() tick.Invoke(f, Nothing), Sub(fm) Aperta(fm, "Cancelar"))
            Assert.True(CR77Lib.I_ModBloqInatRestAcesso)
            Assert.Equal("BLOQUEADO", f.stBar.Panels(3).Text)
            Assert.False(f.mnuCadastros.Enabled)
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND texto = ?", "F01", "Módulo bloqueado por entrada em horário restrito")))
            ' signed in on the next tick: unlocked
            ComModais(Sub() tick.Invoke(f, Nothing), Sub(fm) Aperta(fm, "OK"))
            Assert.False(CR77Lib.I_ModBloqInatRestAcesso)
            Assert.Equal("ATIVO", f.stBar.Panels(3).Text)
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND texto = ?", "F01", "Módulo desbloqueado")))
        Finally
            CR77Lib.I_RestricaoHorario = 0
            CR77Lib.I_ModBloqInatRestAcesso = False
            Executa("DELETE FROM CR_USUARIO_HORARIO WHERE usrCodigo = ?", "FADM")
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J06_TitulosDaBarra_E_SairComConfirmacao()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Dim antes As Boolean = HSIS.MostraTituloTBar
            f.mnuArqOpc(4).PerformClick()
            Assert.Equal(Not antes, HSIS.MostraTituloTBar)
            Assert.Equal(Not antes, f.mnuArqOpc(4).Checked)
            ' exit: "No" keeps the module open, "Yes" closes it
            Dim titulos = Caixas(MsgBoxResult.No)
            f.mnuArqOpc(6).PerformClick()
            Assert.Equal(New String() {"Encerramento"}, titulos.ToArray())
            Assert.False(f.IsDisposed)
            Caixas(MsgBoxResult.Yes)
            f.mnuArqOpc(6).PerformClick()
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J07_Opcoes_GravaERecarrega()
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Executa("REPLACE INTO CR_OPCAO_MODULO (modulo, opcao, descricao, valor) VALUES (?, ?, ?, ?)", 3, 5, "Aprovação de reajuste", "0")
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Assert.Equal(0, CInt(C_CES.C_Opcoes.AprovReajuste))
            ComModais(Sub() f.mnuOpcoes.PerformClick(),
                      Sub(fm)
                          Dim g As DataGridView = fm.Controls.OfType(Of DataGridView)().Single()
                          For Each r As DataGridViewRow In g.Rows
                              If CInt(r.Cells(0).Value) = 5 Then r.Cells(2).Value = "1"
                          Next
                          Aperta(fm, "OK", "Gravar")
                      End Sub)
            Assert.Equal("1", CStr(Valor("SELECT valor FROM CR_OPCAO_MODULO WHERE modulo = ? AND opcao = ?", 3, 5)))
            Assert.Equal(1, CInt(C_CES.C_Opcoes.AprovReajuste))
        Finally
            Executa("UPDATE CR_OPCAO_MODULO SET valor = ? WHERE modulo = ? AND opcao = ?", "0", 3, 5)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J08_Customizacoes_NoMenuEExecutam()
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Executa("DELETE FROM CR_CUSTOMIZACAO WHERE cusCodigo LIKE ?", "F%")
        Executa("INSERT INTO CR_CUSTOMIZACAO (cusCodigo, cusModulo, cusCustomID, cusNome, cusScript) VALUES (?, ?, ?, ?, ?)", "F1", 3, "", "Exporta F", "exporta()")
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Dim item As ToolStripItem = f.mnuCustom.DropDownItems.Cast(Of ToolStripItem)().Single(Function(x) x.Text = "Exporta F")
            item.PerformClick()
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) x.Text = "Customização F1 - Exporta F")
        Finally
            Executa("DELETE FROM CR_CUSTOMIZACAO WHERE cusCodigo LIKE ?", "F%")
            CR_s77FechaCustomizacoes()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J09_Ajuda_E_InformacoesDaSessao()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            f.mnuAjuOpc(0).PerformClick()
            ' the help viewer is asked for the module's help file
            Dim ajuda As Form = Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Text = "Ajuda")
            Assert.Contains("CRCSB77.chm", ajuda.Controls(0).Text)
            ajuda.Close()
            ' the session's dialog shows the user and the company, and its OK closes it
            Dim empresa As String = ""
            ComModais(Sub() f.mnuAjuOpc(2).PerformClick(),
                      Sub(fm)
                          empresa = CType(fm, PelmeRa.f77InfoSessao).lblEmpresa.Caption
                          Aperta(fm, "OK")
                      End Sub)
            Assert.Equal("F01 - Empresa F", empresa)
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is PelmeRa.f77InfoSessao)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub J10_BarraDeFerramentas()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Dim calc As Process = Nothing
        Try
            ' a toolbar button as its click reaches the main window
            Dim Clica = Sub(k As String) GetType(PelmeRa.MDICSB).GetMethod("Toolbar_ButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {f.Toolbar.Buttons(k)})
            ' calendar: the date picked comes back
            CR77Lib.I_dArgRet = Nothing
            ComModais(Sub() Clica("CALENDAR"), Sub(fm) Aperta(fm, "OK"))
            Assert.Equal(Today, CDate(CR77Lib.I_dArgRet))
            ' calculator: the stand-in program starts
            Dim antes As New List(Of Integer)(Process.GetProcesses().Select(Function(p) p.Id))
            Clica("CALC")
            calc = Process.GetProcesses().FirstOrDefault(Function(p) Not antes.Contains(p.Id) AndAlso (p.ProcessName.Contains("mono") OrElse p.ProcessName.Contains("calc")))
            Assert.NotNull(calc)
            ' recorder and a shortcut to a screen
            Clica("GRAVATELA")
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) x.Text = "Gravador de tela")
            Clica("CARGO")
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is PelmeRa.f76CargoCadastro)
        Finally
            If calc IsNot Nothing AndAlso Not calc.HasExited Then calc.Kill()
            For Each x As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If x IsNot f Then x.Close()
            Next
            f.Dispose()
        End Try
    End Sub


End Class
