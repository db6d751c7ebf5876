Imports CR77LibLogin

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

End Class
