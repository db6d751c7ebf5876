' Start and main window (J01/J02): the tests begin behind the licence check, as Sub Main would
' go on after it.
Public Class StartTests

    ''' <summary>
    ''' An administrator signing in to T01 gets the module's menus enabled and the company picker
    ''' hidden. The Finally calls Fecha even when an assertion fails, so no window is left open for
    ''' the next test.
    ''' </summary>
    <Fact>
    Public Sub Administrador_EscolheEmpresa_MenusHabilitados()
        Dim f As PelmeRa.MDICSB = Inicia("T01", "Empresa Teste", "ADMTESTE", MsgBoxResult.Ok)
        Try
            Assert.Equal("Empresa Teste", HSIS.NomeEmpresa)
            ' No sharing row exists for T01, so the company that owns the cargo tables is T01
            ' itself.
            Assert.Equal("T01", CR77Lib.P_EmpCargo)
            Assert.True(f.mnuCadastros.Enabled)
            Assert.True(f.mnuSalarios.Enabled)
            Assert.True(f.mnuRelat.Enabled)
            Assert.False(f.picSelEmp.Visible)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub UsuarioSemPrivilegios_EscolheEmpresa_MenusDesabilitados()
        ' The extra argument 5 becomes the user's level, which is read back as HSIS.UsrNivel just
        ' below.
        Dim f As PelmeRa.MDICSB = Inicia("T01", "Empresa Teste", "SEMPRIV", MsgBoxResult.Ok, 5)
        Try
            ' CShort makes the expected value a Short, the same type as HSIS.UsrNivel, so both
            ' sides compare as Short.
            Assert.Equal(CShort(5), HSIS.UsrNivel)
            Assert.False(f.mnuCadastros.Enabled)
            Assert.False(f.mnuSalarios.Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    ' J02: a user of level 5 with Cadastros and Cargos but without SLALTSAL.
    <Fact>
    Public Sub J02_SemSLALTSAL_SolicitacaoDesabilitada_JobIdNao()
        Conecta()
        ' Deleting FCAD's resources first keeps reruns from piling up rows, so the user ends up
        ' with exactly the two resources inserted next.
        Executa("DELETE FROM CR_RECURSO_USUARIO WHERE usrCodigo = ?", "FCAD")
        For Each sRecurso As String In {"CADASTRO", "CADCARGO"}
            ' Both resources belong to module 3 and carry the same privilege string; nothing
            ' grants SLALTSAL.
            Executa("INSERT INTO CR_RECURSO_USUARIO (modulo, usrCodigo, recurso, privilegio) VALUES (3, ?, ?, ?)", "FCAD", sRecurso, "1111")
        Next
        Dim f As PelmeRa.MDICSB = Inicia("F01", "Empresa F", "FCAD", MsgBoxResult.Ok, 5)
        Try
            ' Entry 9 is expected to depend on SLALTSAL, while entry 8 stays enabled under the
            ' granted resources. That shows the user is not simply locked out of every menu.
            Assert.False(f.mnuCadOpc(9).Enabled)
            Assert.True(f.mnuCadOpc(8).Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub EscolhaDaEmpresa_TabelasCompartilhadas()
        Conecta()
        ' REPLACE can run on every test run without failing. T02 takes cargos and salary tables
        ' from T01, and no lotação owner is given.
        Executa("REPLACE INTO CR_EMPRESA_COMPARTILHA (empCodEmpresa, ecpCargo, ecpTabSalar) VALUES (?, ?, ?)", "T02", "T01", "T01")
        Inicia("T02", "Filha Teste", "ADMTESTE", MsgBoxResult.Ok)
        Try
            ' Cargos and salary tables come from T01; what has no owner recorded stays with T02.
            Assert.Equal("T01", CR77Lib.P_EmpCargo)
            Assert.Equal("T01", CR77Lib.P_EmpTabSalar)
            Assert.Equal("T02", CR77Lib.P_EmpLotac)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub ChavesDeLicenca_Recusadas()
        Conecta()
        ' Each licence check is called on the open connection and must refuse.
        Assert.False(fVerificaChaveCripto())
        Assert.False(fBuscaChaveClienteNaMitadex())
    End Sub

    ' ---- The main window's own jobs (J03-J10): company F01, administrator FADM ----

    ' FADM's record (toolbar titles iTitulo, audit trail, no idle or time limit), then the sign-in
    ' and the main window with company F01 picked.
    Private Shared Function AbreMDIF01(ByVal pResposta As MsgBoxResult, Optional ByVal iTitulo As Integer = 0) As PelmeRa.MDICSB
        Conecta()
        ' The company name stored here is what the session dialog in J09 shows after "F01 - ".
        Executa("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", "F01", "Empresa F")
        ' FADM is stored at level 0, with idle time and time restriction both 0, so the timer only
        ' locks when a test sets the CR77Lib fields itself. iTitulo goes to usrMostraTitulo, and
        ' J06 passes 1 to start with titles shown.
        Executa("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel, usrMostraTitulo, usrGeraTrilha, usrTempoInatividade, usrRestricaoHorario)" &
                " VALUES (?, ?, ?, ?, ?, ?, 1, 0, 0)", "FADM", "FADM", 0, "Nivel 0", "", iTitulo)
        ' This clears any schedule row left by the time-restriction test, so sign-in is not
        ' limited by the clock.
        Executa("DELETE FROM CR_USUARIO_HORARIO WHERE usrCodigo = ?", "FADM")
        ' Entra signs FADM in, picks F01 and uses pResposta as the prepared answer.
        Return Entra("F01", "FADM", pResposta)
    End Function

    <Fact>
    Public Sub J03_SelecaoEmpresa_RecusadaComTelaAberta()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' with a screen open the picker stays closed and the menus as they are
            Dim tela = Menu(Of PelmeRa.f76Grupos)(f.mnuCadOpc(0))
            Clica(f.mnuArqOpc(0))
            ' Avisos gathers the messages shown. Exactly one is expected, and it is the refusal.
            Assert.Equal({"Feche todas as telas para selecionar Empresa!"}, Avisos.ToArray())
            Assert.False(f.picSelEmp.Visible)
            Assert.True(f.mnuCadastros.Enabled)
            ' with none, the picker opens and the module's menus wait for the company
            Botao(tela.CRTBAR1, "SAI")
            Clica(f.mnuArqOpc(0))
            Assert.True(f.picSelEmp.Visible)
            Assert.False(f.mnuCadastros.Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J04_TrocaSenha_RegistraNaAuditoria()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' Old rows are removed so the count below starts from zero on every run.
            Executa("DELETE FROM CR_AUDITORIA WHERE empresa = ? AND texto = ?", "F01", "Troca de Senha")
            ' ComModal runs the second lambda, which opens the modal. It then hands that modal to
            ' the first lambda, which fills the old password and the new one twice before
            ' accepting.
            ComModal(Of Form)(Sub(fm)
                                  fm.Controls("txt1").Text = "velha" : fm.Controls("txt2").Text = "nova" : fm.Controls("txt3").Text = "nova"
                                  Clica(CType(fm.AcceptButton, Button))
                              End Sub, Sub() Clica(f.mnuArqOpc(2)))
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND usuario = ? AND texto = ?", "F01", "FADM", "Troca de Senha")))
            ' cancelled: nothing is recorded
            ComModal(Of Form)(Sub(fm) Clica(CType(fm.CancelButton, Button)), Sub() Clica(f.mnuArqOpc(2)))
            ' After the cancel the count is still one, so only the confirmed change was recorded.
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND usuario = ? AND texto = ?", "F01", "FADM", "Troca de Senha")))
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J05_BloqueiaEDesbloqueiaPeloMenu()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' The same menu entry both locks and unlocks. Panel 3 of the status bar shows the
            ' state.
            Clica(f.mnuArqOpc(3))
            Assert.Equal("BLOQUEADO", f.stBar.Panels(3).Text)
            Assert.False(f.mnuCadastros.Enabled)
            ' While locked, even the company picker is disabled.
            Assert.False(f.mnuArqOpc(0).Enabled)
            ' locked, the module does not close
            Clica(f.mnuArqOpc(6))
            Assert.Equal({"Desbloqueie o Módulo para encerrar!"}, Avisos.ToArray())
            Assert.False(f.IsDisposed)
            ' unlocking asks the same user to sign in again
            ComModal(Of Form)(Sub(fm) Clica(CType(fm.AcceptButton, Button)), Sub() Clica(f.mnuArqOpc(3)))
            Assert.Equal("ATIVO", f.stBar.Panels(3).Text)
            Assert.True(f.mnuCadastros.Enabled)
            Assert.True(f.mnuArqOpc(0).Enabled)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J05_Timer1_BloqueiaForaDoHorario()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' a user below administrator, allowed only at one minute twelve hours away
            HSIS.UsrNivel = 1
            ' Twelve hours ahead means the allowed minute never includes now. At 09:30 the window
            ' is 21:30–21:30. At 15:00 it is 03:00, still on today's weekday, so it is still
            ' outside.
            Dim sHora As String = Format(Now.AddHours(12), "HH:mm")
            Executa("REPLACE INTO CR_USUARIO_HORARIO (usrCodigo, diaSemana, horaInicio, horaFim) VALUES (?, ?, ?, ?)", "FADM", CInt(Weekday(Now)), sHora, sHora)
            ' The restriction is switched on in memory, because FADM's stored record has it off.
            CR77Lib.I_RestricaoHorario = 1
            CR77Lib.I_ProcGeracaoAtivo = 0
            ' Earlier lock and unlock rows are cleared, so each audit count below is exactly one.
            Executa("DELETE FROM CR_AUDITORIA WHERE empresa = ? AND texto LIKE ?", "F01", "Módulo%")
            ' the sign-in that follows is cancelled: the module stays locked
            ComModal(Of Form)(Sub(fm) Clica(CType(fm.CancelButton, Button)), Sub() Chama(f, "Timer1_Timer"))
            Assert.True(CR77Lib.I_ModBloqInatRestAcesso)
            Assert.Equal("BLOQUEADO", f.stBar.Panels(3).Text)
            Assert.False(f.mnuCadastros.Enabled)
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND texto = ?", "F01", "Módulo bloqueado por entrada em horário restrito")))
            ' signed in on the next tick: unlocked
            ComModal(Of Form)(Sub(fm) Clica(CType(fm.AcceptButton, Button)), Sub() Chama(f, "Timer1_Timer"))
            Assert.False(CR77Lib.I_ModBloqInatRestAcesso)
            Assert.Equal("ATIVO", f.stBar.Panels(3).Text)
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM CR_AUDITORIA WHERE empresa = ? AND texto = ?", "F01", "Módulo desbloqueado")))
        Finally
            ' These CR77Lib values outlive the test. Resetting them keeps later tests from
            ' starting locked or restricted.
            CR77Lib.I_RestricaoHorario = 0
            CR77Lib.I_ModBloqInatRestAcesso = False
            Executa("DELETE FROM CR_USUARIO_HORARIO WHERE usrCodigo = ?", "FADM")
            Fecha()
        End Try
    End Sub

    ' J05: eleven hours idle (more seconds than a Short holds) against a ten-hour limit: the tick locks.
    <Fact>
    Public Sub J05_Timer1_BloqueiaAposLongaOciosidade()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        ' Reflection reaches the private static mUltimaEntrada, so the last-input time can be set
        ' without waiting.
        Dim ultima = GetType(PelmeRa.CR77LibWAPI).GetField("mUltimaEntrada", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Try
            ' The limit is 600 minutes, which is ten hours.
            CR77Lib.I_TempoMaxInatividade = 600
            CR77Lib.I_ProcGeracaoAtivo = 0
            CR77LibWAPI.GetLastInputInfo(New CR77LibWAPI.LASTINPUTINFO)
            ' Eleven hours back is 11 × 3600 × 1000 = 39,600,000 ms before now. That is 39,600
            ' seconds, more than a Short's 32,767.
            ultima.SetValue(Nothing, Environment.TickCount - 11 * 3600 * 1000)
            ' Cancelling the sign-in that the lock opens keeps the module locked for the
            ' assertions.
            ComModal(Of Form)(Sub(fm) Clica(CType(fm.CancelButton, Button)), Sub() Chama(f, "Timer1_Timer"))
            Assert.True(CR77Lib.I_ModBloqInatRestAcesso)
            Assert.Equal("BLOQUEADO", f.stBar.Panels(3).Text)
        Finally
            ' Resetting the last input to now means no later tick sees the module as idle.
            ultima.SetValue(Nothing, Environment.TickCount)
            CR77Lib.I_TempoMaxInatividade = 0
            CR77Lib.I_ModBloqInatRestAcesso = False
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J06_TitulosDaBarra_E_SairComConfirmacao()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' The toggle is checked against the starting value, so the test holds whichever way
            ' the user record set it.
            Dim antes As Boolean = HSIS.MostraTituloTBar
            Clica(f.mnuArqOpc(4))
            Assert.Equal(Not antes, HSIS.MostraTituloTBar)
            Assert.Equal(Not antes, f.mnuArqOpc(4).Checked)
            ' exit: "No" keeps the module open, "Yes" closes it
            Responde(MsgBoxResult.No)
            Clica(f.mnuArqOpc(6))
            Assert.Equal({"Deseja encerrar o módulo?"}, Avisos.ToArray())
            Assert.False(f.IsDisposed)
            Responde(MsgBoxResult.Yes)
            Clica(f.mnuArqOpc(6))
            ' Either disposal or hiding counts as the module having closed.
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        Finally
            Fecha()
        End Try
    End Sub

    ' J06: a user whose record shows the toolbar's titles starts with the menu item checked.
    <Fact>
    Public Sub J06_TitulosDaBarra_ComecamComoORegistroDoUsuario()
        ' Passing 1 stores usrMostraTitulo as 1, so the titles start on.
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok, 1)
        Try
            Assert.True(HSIS.MostraTituloTBar)
            Assert.True(f.mnuArqOpc(4).Checked)
            Clica(f.mnuArqOpc(4))
            Assert.False(HSIS.MostraTituloTBar)
            Assert.False(f.mnuArqOpc(4).Checked)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J07_Opcoes_GravaERecarrega()
        Conecta()
        ' Option 5 of module 3 is set to "0" before startup, so the value loaded in memory starts
        ' at 0.
        Executa("REPLACE INTO CR_OPCAO_MODULO (modulo, opcao, descricao, valor) VALUES (?, ?, ?, ?)", 3, 5, "Aprovação de reajuste", "0")
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Assert.Equal(0, CInt(C_CES.C_Opcoes.AprovReajuste))
            ComModal(Of Form)(Sub(fm)
                                  ' Single requires the options dialog to hold exactly one grid.
                                  ' Column 0 holds the option number and column 2 holds its value.
                                  For Each r As DataGridViewRow In fm.Controls.OfType(Of DataGridView)().Single().Rows
                                      If CInt(r.Cells(0).Value) = 5 Then r.Cells(2).Value = "1"
                                  Next
                                  ' Find with searchAll True also finds cmdOK inside nested
                                  ' containers.
                                  Clica(CType(fm.Controls.Find("cmdOK", True)(0), Button))
                              End Sub, Sub() Clica(f.mnuOpcoes))
            Assert.Equal("1", CStr(Valor("SELECT valor FROM CR_OPCAO_MODULO WHERE modulo = ? AND opcao = ?", 3, 5)))
            ' The in-memory option changes without a restart, so saving also reloads.
            Assert.Equal(1, CInt(C_CES.C_Opcoes.AprovReajuste))
        Finally
            ' Option 5 goes back to "0", so later runs start from the same state.
            Executa("UPDATE CR_OPCAO_MODULO SET valor = ? WHERE modulo = ? AND opcao = ?", "0", 3, 5)
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J08_Customizacoes_NoMenuEExecutam()
        Conecta()
        ' Customizations whose codes start with F are removed before and after the test, so only
        ' F1 shows in the menu.
        Executa("DELETE FROM CR_CUSTOMIZACAO WHERE cusCodigo LIKE ?", "F%")
        Executa("INSERT INTO CR_CUSTOMIZACAO (cusCodigo, cusModulo, cusCustomID, cusNome, cusScript) VALUES (?, ?, ?, ?, ?)", "F1", 3, "", "Exporta F", "exporta()")
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' Single fails if no menu item, or more than one, is named "Exporta F".
            Clica(f.mnuCustom.DropDownItems.Cast(Of ToolStripItem)().Single(Function(x) x.Text = "Exporta F"))
            ' The window title joins the code and the name: "Customização F1 - Exporta F".
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) x.Text = "Customização F1 - Exporta F")
        Finally
            Executa("DELETE FROM CR_CUSTOMIZACAO WHERE cusCodigo LIKE ?", "F%")
            CR_s77FechaCustomizacoes()
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J09_Ajuda_E_InformacoesDaSessao()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Clica(f.mnuAjuOpc(0))
            ' the help viewer is asked for the module's help file
            Dim ajuda As Form = Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Text = "Ajuda")
            ' The help window's first control carries the requested file name.
            Assert.Contains("CRCSB77.chm", ajuda.Controls(0).Text)
            ajuda.Close()
            ' the session's dialog shows the user and the company, and its OK closes it
            Dim empresa As String = ""
            ComModal(Of PelmeRa.f77InfoSessao)(Sub(fm)
                                                   ' The caption is read before OK closes the dialog.
                                                   empresa = fm.lblEmpresa.Caption
                                                   Clica(fm.cmdOk)
                                               End Sub, Sub() Clica(f.mnuAjuOpc(2)))
            Assert.Equal("F01 - Empresa F", empresa)
            ' After OK, no session dialog remains among the open forms.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is PelmeRa.f77InfoSessao)
        Finally
            Fecha()
        End Try
    End Sub

    <Fact>
    Public Sub J10_BarraDeFerramentas()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            ' calendar: the date picked comes back
            CR77Lib.I_dArgRet = Nothing
            ComModal(Of Form)(Sub(fm) Clica(CType(fm.AcceptButton, Button)), Sub() Barra(f, "CALENDAR"))
            ' Accepting without choosing a date returns today.
            Assert.Equal(Today, CDate(CR77Lib.I_dArgRet))
            ' recorder and a shortcut to a screen
            Barra(f, "GRAVATELA")
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) x.Text = "Gravador de tela")
            Barra(f, "CARGO")
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is PelmeRa.f76CargoCadastro)
        Finally
            Fecha()
        End Try
    End Sub

    ' The calculators this test process has started (calc.exe run by mono, a child of this process).
    Private Shared Function Calculadoras() As List(Of Process)
        ' The current process id, as a string, is compared with each process's parent id.
        Dim sEu As String = CStr(Process.GetCurrentProcess().Id)
        Return Process.GetProcesses().Where(Function(p)
                                                Try
                                                    ' From /proc, cmdline must mention calc.exe. In
                                                    ' stat, the part after the ")" that ends the command
                                                    ' name is split on spaces. For " S 999 …" this gives
                                                    ' "", "S", "999", so index 2 is the parent id.
                                                    Return IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("calc.exe") AndAlso
                                                        IO.File.ReadAllText("/proc/" & p.Id & "/stat").Split(")"c)(1).Split(" "c)(2) = sEu
                                                Catch ex As Exception
                                                    ' Processes that end during the scan, or whose /proc
                                                    ' files cannot be read, are left out.
                                                    Return False
                                                End Try
                                            End Function).ToList()
    End Function

    ' J10: the calculator starts once; a second click while it runs starts no other.
    <Fact>
    Public Sub J10_Calculadora_DoisCliquesUmaCalculadora()
        Dim f As PelmeRa.MDICSB = AbreMDIF01(MsgBoxResult.Ok)
        Try
            Barra(f, "CALC")
            Barra(f, "CALC")
            ' Two clicks must leave exactly one calculator that is a child of this process.
            Assert.Single(Calculadoras())
        Finally
            For Each p As Process In Calculadoras()
                ' Each calculator found is killed so none outlives the test.
                p.Kill()
            Next
            Fecha()
        End Try
    End Sub

End Class
