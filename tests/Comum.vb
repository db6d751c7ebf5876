' What every test file shares: the start behind the licence check, the answers to message boxes, a
' user's clicks on menus and buttons, the modal windows and the report stand-in's page.
Friend Module Comum

    ' The texts of the message boxes raised since the last Inicia/Responde.
    Public ReadOnly Avisos As New List(Of String)
    Private CaixaAnterior As Func(Of String, MsgBoxStyle, String, MsgBoxResult)
    Private MsgBoxAnterior As Func(Of Object, MsgBoxStyle, Object, MsgBoxResult)

    ' The settings and the connection, as Sub Main reads and opens them.
    Public Function Conecta() As ADODB.Connection
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        Return HSIS.BDConexao
    End Function

    Public Sub Executa(ByVal sSql As String, ByVal ParamArray v() As Object)
        CR77LibLogin.fConsulta(sSql, v)
    End Sub

    ' The first column of the first row, Nothing when there is none.
    Public Function Valor(ByVal sSql As String, ByVal ParamArray v() As Object) As Object
        Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta(sSql, v)
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    ' What Sub Main does behind the licence check: settings, connection, company sEmpresa and a user
    ' of level iNivel allowed in it, sign-in, boot-up and the main window, where the company is picked
    ' from its list. Message boxes are noted in Avisos and answered pResposta.
    Public Function Inicia(ByVal sEmpresa As String, ByVal sNomeEmpresa As String, ByVal sUsuario As String,
                           ByVal pResposta As MsgBoxResult, Optional ByVal iNivel As Short = 0) As PelmeRa.MDICSB
        For Each fm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            fm.Dispose()
        Next
        Conecta()
        Executa("REPLACE INTO EMPRESA (empCodEmpresa, empRazaoSocial) VALUES (?, ?)", sEmpresa, sNomeEmpresa)
        Executa("REPLACE INTO CR_USUARIO (usrCodigo, usrNome, usrNivel, usrNomeNivel, usrPrivilegioNivel) VALUES (?, ?, ?, ?, ?)",
                sUsuario, sUsuario, CInt(iNivel), "Nivel " & iNivel, "")
        Executa("REPLACE INTO CR_USUARIO_EMPRESA (usrCodigo, empCodigo) VALUES (?, ?)", sUsuario, sEmpresa)
        Return Entra(sEmpresa, sUsuario, pResposta, iNivel)
    End Function

    ' Sign-in of a user already recorded, boot-up and the main window with company sEmpresa picked.
    Public Function Entra(ByVal sEmpresa As String, ByVal sUsuario As String, ByVal pResposta As MsgBoxResult,
                          Optional ByVal iNivel As Short = 0) As PelmeRa.MDICSB
        CR77Lib.I_ModBloqInatRestAcesso = False
        HConexLoginAtivo.UserID = sUsuario
        HConexLoginAtivo.UsrNivel = iNivel
        HSIS.NroModulo = 3
        Assert.True(CR_f77Login(False, False, ""))
        Assert.True(CR_f77BootUp())
        Responde(pResposta)
        Dim f As New PelmeRa.MDICSB
        VBLibrary.VB6Methods.Load6(f)
        Dim idx As Integer = -1
        For i As Integer = 0 To f.cbEmpresa.Items.Count - 1
            If CStr(f.cbEmpresa.Items(i)).StartsWith(sEmpresa & " - ") Then idx = i
        Next
        Assert.True(idx >= 0, "empresa " & sEmpresa & " fora da lista de " & sUsuario)
        f.cbEmpresa.SelectedIndex = idx
        If HSIS.CodEmpresa <> sEmpresa Then Chama(f, "cbEmpresa_Click")
        Assert.Equal(sEmpresa, HSIS.CodEmpresa)
        Avisos.Clear()
        Return f
    End Function

    ' From here on the message boxes (the library's and the plain ones) are noted in Avisos and
    ' answered pResposta; Fecha gives them back.
    Public Sub Responde(ByVal pResposta As MsgBoxResult)
        Avisos.Clear()
        If CaixaAnterior Is Nothing Then
            CaixaAnterior = CR77Lib.oErr.CRL_Caixa
            MsgBoxAnterior = VBLibrary.VB6Methods.MsgBoxHandler
        End If
        CR77Lib.oErr.CRL_Caixa = Function(t As String, e As MsgBoxStyle, c As String)
                                     Avisos.Add(t)
                                     Return pResposta
                                 End Function
        VBLibrary.VB6Methods.MsgBoxHandler = Function(t As Object, e As MsgBoxStyle, c As Object)
                                                 Avisos.Add(CStr(t))
                                                 Return pResposta
                                             End Function
    End Sub

    Public Sub SemAvisos()
        Assert.True(Avisos.Count = 0, String.Join(" | ", Avisos))
    End Sub

    ' A handler the user reaches without a button (a grid's click, a list's change, a key).
    Public Sub Chama(ByVal o As Object, ByVal sNome As String, ByVal ParamArray a() As Object)
        o.GetType().GetMethod(sNome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(o, If(a.Length = 0, Nothing, a))
    End Sub

    ' A menu item or button clicked as its user clicks it: only when it is shown and enabled.
    Public Sub Clica(ByVal pItem As ToolStripItem)
        Assert.True(pItem.Available AndAlso pItem.Enabled, pItem.Name & " oculto ou desabilitado")
        pItem.PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub Clica(ByVal pBotao As Button)
        Assert.True(pBotao.Enabled, pBotao.Name & " desabilitado")
        pBotao.PerformClick()
        Application.DoEvents()
    End Sub

    ' The menu item clicked; returns the screen of type T that it opened.
    Public Function Menu(Of T As Form)(ByVal pItem As ToolStripItem) As T
        Clica(pItem)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' The toolbar button with that key (INCLUI, SALVA, ...), pressed when it is enabled.
    Public Sub Botao(ByVal tb As CRToolBar80.CRTBAR, ByVal sChave As String)
        Clica(CType(tb.Controls(0), ToolStrip).Items(sChave))
    End Sub

    Public Function BotaoAtivo(ByVal tb As CRToolBar80.CRTBAR, ByVal sChave As String) As Boolean
        Return CType(tb.Controls(0), ToolStrip).Items(sChave).Enabled
    End Function

    ' While pAcao runs, the first modal window of type T that shows is handed to pResponde; any other
    ' new modal window is noted in Avisos (those open before, e.g. the one a nested call answers, are
    ' left alone). A window its answer left open and unanswered is cancelled, so that the test never
    ' waits for a user.
    Public Sub ComModal(Of T As Form)(ByVal pResponde As Action(Of T), ByVal pAcao As Action)
        Dim feito As Boolean = False
        Dim abertas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim tm As New Timer With {.Interval = 150}
        AddHandler tm.Tick, Sub()
                                For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If Not fm.Modal OrElse Not fm.Visible OrElse abertas.Contains(fm) Then Continue For
                                    If Not feito AndAlso TypeOf fm Is T Then
                                        feito = True
                                        Try
                                            pResponde(CType(fm, T))
                                        Catch ex As Exception
                                            Avisos.Add(ex.ToString())
                                        End Try
                                    Else
                                        Avisos.Add(fm.Text)
                                    End If
                                    If Not fm.IsDisposed AndAlso fm.Visible AndAlso fm.DialogResult = DialogResult.None Then fm.DialogResult = DialogResult.Cancel
                                Next
                            End Sub
        tm.Start()
        Try
            pAcao()
        Finally
            tm.Dispose()
        End Try
        Assert.True(feito, "a janela " & GetType(T).Name & " não abriu")
    End Sub

    ' The page the report stand-in shows (its title, then its text), closed after reading; "" when
    ' nothing was printed.
    Public Function Pagina() As String
        Application.DoEvents()
        Dim p As RelatoriosStandIn.FPreviaRelatorio = Application.OpenForms.OfType(Of RelatoriosStandIn.FPreviaRelatorio)().LastOrDefault()
        If p Is Nothing Then Return ""
        Pagina = p.Text & vbCrLf & p.txPagina.Text
        p.Close()
    End Function

    ' Closes every window and gives the message boxes back to whoever answered them before.
    Public Sub Fecha()
        For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
            fm.Close()
            fm.Dispose()
        Next
        If CaixaAnterior IsNot Nothing Then
            CR77Lib.oErr.CRL_Caixa = CaixaAnterior
            VBLibrary.VB6Methods.MsgBoxHandler = MsgBoxAnterior
            CaixaAnterior = Nothing
        End If
    End Sub

    ' The main window's toolbar button with that key (CALC, CARGO, ...), clicked when it is enabled:
    ' its bar hears the click (Mono's PerformClick does not tell the bar).
    Public Sub Barra(ByVal mdi As PelmeRa.MDICSB, ByVal sChave As String)
        Dim b As ToolStripItem = mdi.Toolbar_Control.Items.Cast(Of ToolStripItem)().Single(Function(i) CStr(i.Tag) = "Key" & vbCr & sChave & vbLf)
        Assert.True(b.Enabled, sChave & " desabilitado")
        Chama(mdi.Toolbar_Control, "OnItemClicked", New ToolStripItemClickedEventArgs(b))
        Application.DoEvents()
    End Sub
End Module
