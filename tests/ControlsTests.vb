' The suite's own controls on the program's screens: the toolbar on f76Grupos (J11), the pick list on
' f76GrupoCargos and the employee selector on f77HistoricoSalarial (J22).
Public Class ControlsTests

    Private Shared Sub Executa(ByVal sSql As String, ByVal ParamArray v() As Object)
        CR77LibLogin.fConsulta(sSql, v)
    End Sub

    Private Shared Function Valor(ByVal sSql As String, ByVal ParamArray v() As Object) As Object
        Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta(sSql, v)
        Valor = If(rs.EOF, Nothing, rs.Fields(0).Value)
        rs.Close()
    End Function

    ' Session of an administrator in company T01, and a main window for the screens' icon.
    Private Shared Sub Sessao()
        Assert.True(CR_f77BuscaConfiguracao())
        Assert.True(CR_f77AbreConexao(0))
        HSIS.UsrNivel = 0
        HSIS.CodEmpresa = "T01"
        CR77Lib.P_EmpCargo = "T01"
        CR77LibView.CR_s76SetMDI(New Form)
    End Sub

    ' While the action runs, answers the first dialog that opens with the given button (a modal
    ' confirmation or the pick list) through fAge.
    Private Shared Sub ComDialogo(ByVal fAge As Func(Of Form, Boolean), ByVal acao As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' A message box is not listed in OpenForms; it is the active window.
                               Dim aFormas As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
                               If Form.ActiveForm IsNot Nothing Then aFormas.Insert(0, Form.ActiveForm)
                               For Each f As Form In aFormas
                                   If fAge(f) Then t.Stop() : Exit For
                               Next
                           End Sub
        t.Start()
        Try
            acao()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    Private Shared Function Responde(ByVal f As Form, ByVal sTexto As String) As Boolean
        For Each b As Button In f.Controls.OfType(Of Button)()
            Dim sBotao As String = b.Text.Replace("&", "")
            If sBotao = sTexto OrElse (sTexto = "Sim" AndAlso (sBotao = "Yes" OrElse b.DialogResult = DialogResult.Yes)) Then
                b.PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    Private Shared Function Botao(ByVal tb As CRToolBar80.CRTBAR, ByVal sChave As String) As ToolStripItem
        Return CType(tb.Controls(0), ToolStrip).Items(sChave)
    End Function

    <Fact>
    Public Sub Grupos_BarraInclui_Salva_Exclui()
        Sessao()
        Executa("DELETE FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT9")
        Dim f As New PelmeRa.f76Grupos
        Try
            f.Show()
            Application.DoEvents()
            Assert.True(Botao(f.CRTBAR1, "INCLUI").Enabled)
            Assert.False(f.CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.SALVA))

            Botao(f.CRTBAR1, "INCLUI").PerformClick()
            Assert.True(f.txCodGrupo.Enabled)
            Assert.True(f.CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.SALVA))
            Assert.False(f.CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.INCLUI))
            f.txCodGrupo.Text = "GT9"
            f.txDenom.Text = "Grupo de teste"
            Botao(f.CRTBAR1, "SALVA").PerformClick()
            Assert.Equal("Grupo de teste", Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT9"))
            ' Saving cancels the edit: the bar is back to its idle state.
            Assert.False(f.CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.SALVA))

            ' Picking the row in the grid enables Exclui; Exclui asks before deleting.
            For r As Integer = 1 To f.grGrade.Rows - 1
                If f.grGrade.TextMatrix(r, 0) = "GT9" Then f.grGrade.Row = r
            Next
            f.grGrade.Col = 0
            Assert.Equal("GT9", f.grGrade.Text)
            GetType(PelmeRa.f76Grupos).GetMethod("grGrade_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
            Assert.True(f.CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.EXCLUI))
            Dim anterior = CR77Lib.oErr.CRL_Caixa
            CR77Lib.oErr.CRL_Caixa = Function(t As String, e As MsgBoxStyle, c As String) MsgBoxResult.Yes
            Try
                Botao(f.CRTBAR1, "EXCLUI").PerformClick()
            Finally
                CR77Lib.oErr.CRL_Caixa = anterior
            End Try
            Assert.Null(Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", "T01", "GT9"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GrupoCargos_PickList_ListaCargosEDevolveOEscolhido()
        Sessao()
        Executa("DELETE FROM CES_CARGO WHERE CodEmpresa = ?", "T01")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES (?, ?, ?, 0)", "T01", "901", "Analista")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES (?, ?, ?, 0)", "T01", "902", "Gerente")
        Executa("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) VALUES (?, ?, ?, 1)", "T01", "903", "Extinto")
        Dim f As New PelmeRa.f76GrupoCargos
        Dim aListados As New List(Of String)
        Try
            f.Show()
            Application.DoEvents()
            ' The position is picked while including a class-position link.
            Botao(f.CRTBAR1, "INCLUI").PerformClick()
            Assert.True(f.cmdPlist.Enabled)
            ComDialogo(Function(d)
                           Dim pl = TryCast(d, CRPLst80.fPickList)
                           If pl Is Nothing Then Return False
                           For Each it As ListViewItem In pl.lvLista.Items
                               aListados.Add(it.Text)
                           Next
                           pl.opAlfa.Checked = True
                           pl.txLocaliza.Text = "Ger"
                           pl.cmdOK.PerformClick()
                           Return True
                       End Function, Sub() f.cmdPlist.PerformClick())
            ' Only enabled positions (Habilitado=0) are offered.
            Assert.Equal({"901", "902"}, aListados.ToArray())
            Assert.Equal("902", f.lblCargo.Text)
            Assert.Equal("Gerente", f.lblCargoDenom.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HistoricoSalarial_SeletorAchaPessoaPelaMatricula()
        Sessao()
        Executa("DELETE FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteNroMatrExterno = ?", "T01", 7701)
        Executa("DELETE FROM PESSOA_PESS WHERE pesCodPessoa = ?", 97701)
        Executa("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso) VALUES (?, ?)", 97701, "Maria Teste")
        Executa("INSERT INTO MATRICULA_EXTERNA (mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteCandidato, mteUltSituacao) VALUES (?, ?, ?, ?, 0, '1')",
                97701, "T01", 2, 7701)
        Dim f As New PelmeRa.f77HistoricoSalarial
        Try
            f.Show()
            Application.DoEvents()
            Dim tx As TextBox = f.CRMATR1.txMatricula
            Dim tecla As Reflection.MethodInfo = GetType(CRSelMat80.CRMATR).GetMethod("txMatricula_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

            tx.Text = "7799"
            tecla.Invoke(f.CRMATR1, {tx, New KeyPressEventArgs(ChrW(13))})
            Assert.Equal(0, f.CRMATR1.CR_oCodPessoa)
            Assert.False(f.SSTab1.Enabled)

            tx.Text = "7701"
            tecla.Invoke(f.CRMATR1, {tx, New KeyPressEventArgs(ChrW(13))})
            Assert.Equal(97701, f.CRMATR1.CR_oCodPessoa)
            Assert.Equal(2, CInt(f.CRMATR1.CR_oNroFilial))
            Assert.Equal("Maria Teste", f.CRMATR1.CR_oNomePessoa)
            ' The screen takes the person: its tabs open for the history.
            Assert.True(f.SSTab1.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
