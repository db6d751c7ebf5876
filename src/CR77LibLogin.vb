' The suite's start-up library: session record (HSIS), settings, connection, sign-in, licence
' request, module start, company start and customizations.
Namespace Global.CR77LibLogin

    ''' <summary>Session record of the running module.</summary>
    Public Class TD_Sistema
        Public Property BDConexao As ADODB.Connection
        ''' <summary>
        ''' Holds a crEnumBDClasse value parsed with CShort from the BDClasse setting in
        ''' CR_f77AbreConexao. CR_f77BootUp hands it to the module's object as its database type.
        ''' </summary>
        Public BDClasse As Short
        Public NroModulo As Short
        ''' <summary>
        ''' Base of the licence key number: CR_f77VerificaLicenca adds the caller's pNroChave to it
        ''' before asking the licence server.
        ''' </summary>
        Public NroChaveModulo As Short
        ''' <summary>
        ''' Parsed with Version.TryParse in CR_f77VerificaAtualizacao, so it needs at least
        ''' major.minor form to be compared. It is also the first part of gVersaoLicenca.
        ''' </summary>
        Public VERSAO As String = ""
        Public CodEmpresa As String = ""
        Public NomeEmpresa As String = ""
        ''' <summary>
        ''' Picks the customer's own report copies and customizations. When it is empty, only the
        ''' generic customizations (empty or null cusCustomID) are loaded.
        ''' </summary>
        Public CustomID As String = ""
        Public UsrNome As String = ""
        ''' <summary>
        ''' Level 0 is the administrator: it passes every privilege and branch/lotação check and
        ''' lists every company. Any other level only sees the companies linked to it in
        ''' CR_USUARIO_EMPRESA.
        ''' </summary>
        Public UsrNivel As Short
        Public UsrNomeNivel As String = ""
        Public UsrPrivilegioNivel As String = ""
        ''' <summary>
        ''' Copied from the command-line record at sign-in and handed to oModObj in CR_f77BootUp.
        ''' </summary>
        Public NroEstacao As Short
        Public NomeEstacao As String = ""
        Public MostraTituloTBar As Boolean
        Public GeraTrilha As Boolean
        ''' <summary>
        ''' Filled in CR_f77BootUp with the system temporary path, which ends in a directory
        ''' separator.
        ''' </summary>
        Public DiretorioTemp As String = ""
        Public FileLicense As String = ""
    End Class

    ''' <summary>Sign-in values given on the command line (/DataSource/Station/User/Level).</summary>
    Public Class TD_ConexLogin
        ''' <summary>
        ''' When set, it replaces the BancoDados setting as the data source handed to the report
        ''' engine.
        ''' </summary>
        Public FonteDados As String = ""
        Public NroEstacao As Short
        ''' <summary>
        ''' A non-empty value lets CR_f77Login build the profile without showing the sign-in dialog.
        ''' </summary>
        Public UserID As String = ""
        ''' <summary>
        ''' Passed to the sign-in service on both paths, the direct profile and the dialog.
        ''' </summary>
        Public UsrNivel As Short
    End Class

    Public Module basLogin

        ''' <summary>
        ''' Single session record shared by the whole module. It fills up step by step: the
        ''' connection, then the user at sign-in, then the module number, then the company chosen.
        ''' </summary>
        Public HSIS As New TD_Sistema
        Public HConexLoginAtivo As New TD_ConexLogin
        ''' <summary>
        ''' Created when the field is initialised; CR_f77BootUp only makes a new one if this
        ''' reference is Nothing.
        ''' </summary>
        Public oLogin As New CRLgnMgr80.CRLgnMgr
        ''' <summary>
        ''' Stays Nothing until CR_f77BootUp creates it.
        ''' </summary>
        Public oRegistry As CRRegMgr80.CRRegistro
        Public gsCommand As String = ""
        Public gVersaoLicenca As String = ""

        ' Settings read from the program's settings file.
        Private mConfig As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' Customizations loaded into the menu: tag -> (name, script).
        Private mCustom As New Dictionary(Of String, String())
        ''' <summary>
        ''' Forms returned by the script host. They stay listed, even after the user closes them,
        ''' until CR_s77FechaCustomizacoes runs.
        ''' </summary>
        Private mCustomAbertas As New List(Of Form)

        ''' <summary>
        ''' Looked up in the program's folder (BaseDirectory), not the current working directory.
        ''' </summary>
        Public Const ARQ_CONFIGURACAO As String = "PelmeRa.ini"

        ''' <summary>Reads the connection settings (Key=Value lines) from the settings file next to the program.</summary>
        Public Function CR_f77BuscaConfiguracao() As Boolean
            Dim sArq As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ARQ_CONFIGURACAO)
            Try
                ' Clearing first means a second read does not keep keys that exist only in an
                ' earlier file.
                mConfig.Clear()
                For Each sLinha As String In IO.File.ReadAllLines(sArq)
                    Dim p As Integer = sLinha.IndexOf("="c)
                    ' p > 0 skips lines with no "=" and lines with an empty key; lines starting
                    ' with ";" after blanks are comments. Keys ignore case and a later duplicate
                    ' overwrites an earlier one, e.g. " servidor = db01 " stores Servidor →
                    ' "db01".
                    If p > 0 AndAlso Not sLinha.TrimStart().StartsWith(";") Then
                        mConfig(sLinha.Substring(0, p).Trim()) = sLinha.Substring(p + 1).Trim()
                    End If
                Next
                ' Only these four keys are required. Senha, Porta and Cultura are optional, so an
                ' empty password is accepted. A missing key throws into the Catch, which shows the
                ' path and returns False.
                For Each sChave As String In New String() {"Servidor", "BancoDados", "Usuario", "BDClasse"}
                    If Not mConfig.ContainsKey(sChave) OrElse mConfig(sChave) = "" Then
                        Throw New Exception("Chave """ & sChave & """ não informada.")
                    End If
                Next
                ' Dates and numbers turn to text as on the pt-BR machines the program was written for.
                If fConfig("Cultura") <> "" Then
                    ' Sets the culture both for threads created later and for the current thread.
                    ' An unknown culture name throws and ends in the same Catch, returning False.
                    Globalization.CultureInfo.DefaultThreadCurrentCulture = Globalization.CultureInfo.GetCultureInfo(fConfig("Cultura"))
                    Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
                End If
                Return True
            Catch ex As Exception
                VBLibrary.VB6Methods.MsgBox6("Configuração não encontrada ou inválida (" & sArq & "): " & ex.Message, MsgBoxStyle.Critical, "Configuração")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns "" for an absent key, so callers cannot tell a missing key from an empty one.
        ''' </summary>
        Private Function fConfig(ByVal sChave As String) As String
            Dim s As String = ""
            If mConfig.TryGetValue(sChave, s) Then Return s
            Return ""
        End Function

        ''' <summary>Opens the module's database connection (HSIS.BDConexao) with the settings read.</summary>
        Public Function CR_f77AbreConexao(ByVal pNroConexao As Short) As Boolean
            ' Example: Servidor=db01, BancoDados=rh, Usuario=app, Senha=x gives
            ' "Server=db01;Database=rh;User ID=app;Password=x". Port is appended only when the
            ' Porta setting is not empty.
            Dim sCnx As String = "Server=" & fConfig("Servidor") & ";Database=" & fConfig("BancoDados") & _
                ";User ID=" & fConfig("Usuario") & ";Password=" & fConfig("Senha")
            If fConfig("Porta") <> "" Then sCnx &= ";Port=" & fConfig("Porta")
            Try
                Dim oCnx As New ADODB.Connection
                oCnx.Open(sCnx)
                ' The connection is stored in the session only after Open succeeds. Everything
                ' that reads HSIS.BDConexao therefore needs this function to have returned True
                ' first.
                HSIS.BDConexao = oCnx
                HSIS.BDClasse = CShort(fConfig("BDClasse"))
                With CR77Lib.CR_oRegConexao
                    ' A data source given on the command line takes precedence over the database
                    ' name from the settings.
                    .FonteDados = IIf(HConexLoginAtivo.FonteDados <> "", HConexLoginAtivo.FonteDados, fConfig("BancoDados"))
                    .UserID = fConfig("Usuario")
                    .UserPWD = fConfig("Senha")
                End With
                Return True
            Catch ex As Exception
                VBLibrary.VB6Methods.MsgBox6("Não foi possível conectar ao banco de dados " & fConfig("BancoDados") & " em " & _
                    fConfig("Servidor") & ": " & ex.Message, MsgBoxStyle.Critical, "Conexão")
                Return False
            End Try
        End Function

        ''' <summary>Hands the module's open connection to a component.</summary>
        Public Sub SetaConexao(ByRef pConexao As ADODB.Connection)
            ' ByRef lets the caller's variable receive the same connection object the module uses,
            ' so both work on the same session.
            pConexao = HSIS.BDConexao
        End Sub

        ''' <summary>Runs a parameterized query on the module's connection (values bind to the ? marks in order).</summary>
        Friend Function fConsulta(ByVal sSql As String, ByVal ParamArray vValores() As Object) As ADODB.Recordset
            Return fConsultaCnx(HSIS.BDConexao, sSql, vValores)
        End Function

        Friend Function fConsultaCnx(ByVal oCnx As ADODB.Connection, ByVal sSql As String, ByVal ParamArray vValores() As Object) As ADODB.Recordset
            Dim oCmd As New ADODB.Command
            oCmd.ActiveConnection = oCnx
            oCmd.CommandText = sSql
            oCmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            For Each v As Object In vValores
                ' Strings are bound as varchar sized to their length, with at least 1 so an empty
                ' string still gets a positive size.
                If TypeOf v Is String Then
                    oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(v)), v))
                Else
                    ' Every other value is bound as a 4-byte integer. Numeric arguments are
                    ' therefore passed through CInt, as CR_f77VerificaAtualizacao does with
                    ' NroModulo.
                    oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, v))
                End If
            Next
            Return oCmd.Execute()
        End Function

        ''' <summary>
        ''' Signs the user in through the sign-in service: the user and level given on the command line,
        ''' or typed in its dialog. Fills the session's user fields, the user's record's settings too
        ''' (toolbar titles, audit trail, idle limit, time restriction).
        ''' </summary>
        Public Function CR_f77Login(ByVal pSilencioso As Boolean, ByVal pTroca As Boolean, ByVal pUsuario As String) As Boolean
            Dim oPerfil As CRLgnMgr80.CRPerfil
            ' An explicit pUsuario wins over the command-line user. With neither, a silent call
            ' fails and a non-silent one opens the dialog.
            Dim sUser As String = IIf(pUsuario <> "", pUsuario, HConexLoginAtivo.UserID)
            If sUser <> "" Then
                oPerfil = oLogin.CR_MontaPerfil(sUser, HConexLoginAtivo.UsrNivel)
            ElseIf pSilencioso Then
                Return False
            Else
                oPerfil = oLogin.CR_LoginDialogo("", HConexLoginAtivo.UsrNivel, True)
            End If
            ' A cancelled dialog or a profile without a user id returns False and leaves HSIS
            ' untouched.
            If oPerfil Is Nothing OrElse oPerfil.CR_UserID = "" Then Return False

            HSIS.UsrNome = oPerfil.CR_UserID
            HSIS.UsrNivel = oPerfil.CR_UserNivel
            HSIS.UsrNomeNivel = oPerfil.CR_UserNomeNivel
            HSIS.UsrPrivilegioNivel = oPerfil.CR_UserPrivilegioNivel
            HSIS.NroEstacao = HConexLoginAtivo.NroEstacao
            HSIS.NomeEstacao = Environment.MachineName
            ' The user code is matched in upper case, as in the library's other CR_USUARIO
            ' queries.
            Dim rs As ADODB.Recordset = fConsulta("SELECT usrMostraTitulo, usrGeraTrilha, usrTempoInatividade, usrRestricaoHorario FROM CR_USUARIO WHERE usrCodigo = ?", UCase(HSIS.UsrNome))
            ' With no CR_USUARIO row, the settings keep their previous values (False and 0 on a
            ' first sign-in).
            If Not rs.EOF Then
                ' Val of "" is 0, so a null column reads as off; "1" reads as on.
                HSIS.MostraTituloTBar = (Val(rs.Fields("usrMostraTitulo").Value & "") <> 0)
                HSIS.GeraTrilha = (Val(rs.Fields("usrGeraTrilha").Value & "") <> 0)
                CR77Lib.I_TempoMaxInatividade = Val(rs.Fields("usrTempoInatividade").Value & "")
                CR77Lib.I_RestricaoHorario = Val(rs.Fields("usrRestricaoHorario").Value & "")
            End If
            rs.Close()
            ' The password change is offered only after the session fields are filled, so it works
            ' with the signed-in user.
            If pTroca Then oLogin.CR_TrocaSenha(HSIS.UsrNome)
            Return True
        End Function

        ''' <summary>Asks the licence server for this module's licence; a refusal is shown and ends the start.</summary>
        Public Function CR_f77VerificaLicenca(ByVal pNroChave As Short, ByVal pModo As Short) As Boolean
            Dim sMotivo As String = ""
            ' Example: NroModulo 3, NroChaveModulo 10 and pNroChave 2 send "MODULO 3 CHAVE 12".
            ' sMotivo receives the server's reason for a refusal.
            If ServidorLicenca.Licenca.Consulta("MODULO " & HSIS.NroModulo & " CHAVE " & (HSIS.NroChaveModulo + pNroChave), sMotivo) Then
                Return True
            End If
            VBLibrary.VB6Methods.MsgBox6(sMotivo, MsgBoxStyle.Critical, "Licença")
            Return False
        End Function

        ''' <summary>Checks the company's crypto key with the licence server; nothing passes while it refuses.</summary>
        Public Function fVerificaChaveCripto() As Boolean
            Dim sMotivo As String = ""
            ' Unlike the licence check, a refusal here is only written to the audit trail; nothing
            ' is shown to the user.
            If ServidorLicenca.Licenca.Consulta("CHAVE CRIPTO EMPRESA " & HSIS.CodEmpresa, sMotivo) Then Return True
            CR77Lib.oAudit.CR_Registra("Chave criptográfica não verificada: " & sMotivo)
            Return False
        End Function

        ''' <summary>Asks the licence server for the customer key (customer id); nothing is set while it refuses.</summary>
        Public Function fBuscaChaveClienteNaMitadex() As Boolean
            Dim sMotivo As String = ""
            ' A refusal is only audited; the caller decides what to do with the False result.
            If ServidorLicenca.Licenca.Consulta("CHAVE CLIENTE MODULO " & HSIS.NroModulo, sMotivo) Then Return True
            CR77Lib.oAudit.CR_Registra("Chave do cliente não obtida: " & sMotivo)
            Return False
        End Function

        ''' <summary>Creates the library objects the module uses.</summary>
        Public Function CR_f77BootUp() As Boolean
            Try
                ' Replaces the CRSql object created when the field was initialised.
                CR77Lib.oSQL = New CRSql80.CRSql
                oRegistry = New CRRegMgr80.CRRegistro
                If oLogin Is Nothing Then oLogin = New CRLgnMgr80.CRLgnMgr
                Global.PelmeRa.C_CES.oOpcMgr = New CROpcMgr80.CRGerenciadorOpcoes
                ' Hands the already open connection and database class to the module's object.
                ' This runs after CR_f77AbreConexao, and after CR_f77Login because UsrNome and
                ' NroEstacao are read below.
                Global.PelmeRa.C_Main.oCESObj.BD = HSIS.BDConexao
                Global.PelmeRa.C_Main.oCESObj.TipoBanco = HSIS.BDClasse
                CR77Lib.oAudit.CR_aUserID = UCase(HSIS.UsrNome)
                CR77Lib.oModObj.CR_NroWSAtual = HSIS.NroEstacao
                HSIS.DiretorioTemp = IO.Path.GetTempPath()
                Return True
            Catch ex As Exception
                VBLibrary.VB6Methods.MsgBox6("Falha ao iniciar as bibliotecas: " & ex.Message, MsgBoxStyle.Critical, "Inicialização")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Module start: refuses a second instance and starts the idle/time lock timer for the user's
        ''' settings read at sign-in.
        ''' </summary>
        Public Function CR_f77Inicializa(ByVal pPrevInstance As Short, ByVal pComando As String, ByVal pNroModulo As Short) As Boolean
            ' Any non-zero pPrevInstance refuses the start and leaves HSIS unchanged.
            If pPrevInstance <> 0 Then
                VBLibrary.VB6Methods.MsgBox6("O módulo já está em execução nesta estação.", MsgBoxStyle.Critical, "Inicialização")
                Return False
            End If
            HSIS.NroModulo = pNroModulo
            gVersaoLicenca = HSIS.VERSAO & "." & VisualBasic6_Support.App6.Revision
            ' Uses the idle limit and time restriction read in CR_f77Login, so sign-in must come
            ' first. The main window's timer then ticks once a second.
            If CR77Lib.I_TempoMaxInatividade > 0 Or CR77Lib.I_RestricaoHorario = 1 Then
                CR77LibView.FMDI.Timer1.Interval = 1000
                CR77LibView.FMDI.Timer1.Enabled = True
            End If
            Return True
        End Function

        ''' <summary>
        ''' Compares the database's version of the module with the program's: 0 = same (or none recorded),
        ''' 1 = database older (it goes on, with a warning), 2 = program older than the database (abort).
        ''' </summary>
        Public Function CR_f77VerificaAtualizacao() As Short
            Dim rs As ADODB.Recordset = fConsulta("SELECT modVersao FROM CR_MODULO WHERE modCodigo = ?", CInt(HSIS.NroModulo))
            Dim sVersaoBD As String = ""
            If Not rs.EOF Then sVersaoBD = rs.Fields("modVersao").Value & ""
            rs.Close()
            ' No CR_MODULO row, or an empty version, counts as equal (0).
            If sVersaoBD = "" Then Return 0
            Dim vBD As Version = Nothing, vPrg As Version = Nothing
            ' If either version cannot be parsed the check passes with 0. Parts compare as
            ' numbers: database "5.2" against program "5.10" is older, giving 1.
            If Not Version.TryParse(sVersaoBD, vBD) OrElse Not Version.TryParse(HSIS.VERSAO, vPrg) Then Return 0
            If vBD.CompareTo(vPrg) = 0 Then Return 0
            If vBD.CompareTo(vPrg) < 0 Then
                VBLibrary.VB6Methods.MsgBox6("O banco de dados está na versão " & sVersaoBD & " e o módulo na " & HSIS.VERSAO & _
                    ". Execute a atualização do banco de dados.", MsgBoxStyle.Exclamation, "Atualização")
                Return 1
            End If
            VBLibrary.VB6Methods.MsgBox6("Este módulo (versão " & HSIS.VERSAO & ") é anterior ao banco de dados (versão " & sVersaoBD & _
                "). Instale a versão atual do módulo.", MsgBoxStyle.Critical, "Atualização")
            Return 2
        End Function

        ''' <summary>Fills the main window's company picker with the companies the user may use ("COD - Nome").</summary>
        Public Function CR_f76CarregaEmpresasUsuario() As Boolean
            Dim rs As ADODB.Recordset
            If HSIS.UsrNivel = 0 Then
                rs = fConsulta("SELECT empCodEmpresa, empRazaoSocial FROM EMPRESA ORDER BY empCodEmpresa")
            Else
                rs = fConsulta("SELECT E.empCodEmpresa, E.empRazaoSocial FROM EMPRESA E INNER JOIN CR_USUARIO_EMPRESA U" & _
                    " ON U.empCodigo = E.empCodEmpresa WHERE U.usrCodigo = ? ORDER BY E.empCodEmpresa", UCase(HSIS.UsrNome))
            End If
            ' Late-bound access to the main window's picker; each entry reads "COD - Nome" with
            ' both parts trimmed.
            Dim oCombo As Object = CR77LibView.FMDI.cbEmpresa
            oCombo.Items.Clear()
            Do While Not rs.EOF
                oCombo.Items.Add(Trim(rs.Fields("empCodEmpresa").Value & "") & " - " & Trim(rs.Fields("empRazaoSocial").Value & ""))
                rs.MoveNext()
            Loop
            rs.Close()
            ' With no company the picker panel stays hidden and the start fails.
            If oCombo.Items.Count = 0 Then
                VBLibrary.VB6Methods.MsgBox6("Nenhuma empresa liberada para o usuário " & HSIS.UsrNome & ".", MsgBoxStyle.Critical, "Empresas")
                Return False
            End If
            CR77LibView.FMDI.picSelEmp.Visible = True
            Return True
        End Function

        ''' <summary>
        ''' Starts the company chosen (HSIS.CodEmpresa): checks it and sets the company that owns each
        ''' shared table (P_Emp*), the company itself where none is recorded.
        ''' </summary>
        Public Function CR_f77IniciaEmpresa() As Boolean
            Dim rs As ADODB.Recordset = fConsulta("SELECT empRazaoSocial FROM EMPRESA WHERE empCodEmpresa = ?", HSIS.CodEmpresa)
            If rs.EOF Then
                rs.Close()
                VBLibrary.VB6Methods.MsgBox6("Empresa " & HSIS.CodEmpresa & " não cadastrada.", MsgBoxStyle.Critical, "Empresa")
                Return False
            End If
            rs.Close()
            ' The eight slots follow the SELECT's column order and the P_Emp* assignments below;
            ' each starts as the company itself.
            Dim sDono(7) As String
            For i As Integer = 0 To 7 : sDono(i) = HSIS.CodEmpresa : Next
            rs = fConsulta("SELECT ecpCargo, ecpLotacao, ecpTabSalar, ecpRubrica, ecpTpFolha, ecpPrestador, ecpBeneficio, ecpHorario" & _
                " FROM CR_EMPRESA_COMPARTILHA WHERE empCodEmpresa = ?", HSIS.CodEmpresa)
            If Not rs.EOF Then
                For i As Integer = 0 To 7
                    ' A blank or null column keeps the default. Example: company "002" with
                    ' ecpCargo "001" gets P_EmpCargo "001" and owns every other table itself.
                    If Trim(rs.Fields(i).Value & "") <> "" Then sDono(i) = Trim(rs.Fields(i).Value & "")
                Next
            End If
            rs.Close()
            CR77Lib.P_EmpCargo = sDono(0)
            CR77Lib.P_EmpLotac = sDono(1)
            CR77Lib.P_EmpTabSalar = sDono(2)
            CR77Lib.P_EmpRubrica = sDono(3)
            CR77Lib.P_EmpTpFolha = sDono(4)
            CR77Lib.P_EmpPrest = sDono(5)
            CR77Lib.P_EmpBenef = sDono(6)
            CR77Lib.P_EmpHorar = sDono(7)
            ' The audit company is set before the entry is written, so the entry carries the new
            ' company.
            CR77Lib.oAudit.CR_aCodEmpresa = HSIS.CodEmpresa
            CR77Lib.oAudit.CR_Registra("Seleção da empresa " & HSIS.CodEmpresa)
            Return True
        End Function

        ''' <summary>Asks before closing the module: True keeps it open.</summary>
        Public Function CR_f76ConfirmaEncerramento() As Boolean
            ' The result is inverted: Yes gives False (close) and any other answer gives True
            ' (stay open).
            Return VBLibrary.VB6Methods.MsgBox6("Deseja encerrar o módulo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Encerramento") <> MsgBoxResult.Yes
        End Function

        ''' <summary>Loads the module's customizations into the Customização menu; returns how many.</summary>
        Public Function CR_f77CarregaCustomizacoes() As Short
            mCustom.Clear()
            ' Loads the customizations meant for every customer (empty or null cusCustomID) plus
            ' those of the current customer, ordered by code.
            Dim rs As ADODB.Recordset = fConsulta("SELECT cusCodigo, cusNome, cusScript FROM CR_CUSTOMIZACAO WHERE cusModulo = ?" & _
                " AND (cusCustomID = '' OR cusCustomID IS NULL OR cusCustomID = ?) ORDER BY cusCodigo", CInt(HSIS.NroModulo), HSIS.CustomID)
            Dim oMenu As Object = CR77LibView.FMDI.mnuCustom
            Dim oPrimeiro As Object = CR77LibView.FMDI.mnuCustomOpc(0)
            ' Removes every menu entry except the first, which is the fixed mnuCustomOpc(0) item
            ' reused for the first customization.
            Do While oMenu.DropDownItems.Count > 1
                oMenu.DropDownItems.RemoveAt(oMenu.DropDownItems.Count - 1)
            Loop
            Do While Not rs.EOF
                Dim sTag As String = rs.Fields("cusCodigo").Value & ""
                mCustom(sTag) = New String() {rs.Fields("cusNome").Value & "", rs.Fields("cusScript").Value & ""}
                ' The first customization renames the fixed item and stores its tag there; each
                ' later one gets a new item wired to sCustomClick.
                If mCustom.Count = 1 Then
                    oPrimeiro.Text = mCustom(sTag)(0)
                    oPrimeiro.Tag = sTag
                Else
                    Dim oItem As New ToolStripMenuItem(mCustom(sTag)(0))
                    oItem.Tag = sTag
                    AddHandler oItem.Click, AddressOf sCustomClick
                    oMenu.DropDownItems.Add(oItem)
                End If
                rs.MoveNext()
            Loop
            rs.Close()
            ' With no customizations, the fixed item keeps its old text but is disabled.
            oPrimeiro.Enabled = (mCustom.Count > 0)
            Return mCustom.Count
        End Function

        Private Sub sCustomClick(ByVal sender As Object, ByVal e As EventArgs)
            ' The clicked item's Tag holds the cusCodigo that keys mCustom.
            CR_s77ExecutaCustomizacao(HSIS.NroModulo, CStr(CType(sender, ToolStripItem).Tag))
        End Sub

        ''' <summary>Runs a customization of the module (through the script host).</summary>
        Public Sub CR_s77ExecutaCustomizacao(ByVal pNroModulo As Short, ByVal pTag As String)
            Dim sItem() As String = Nothing
            ' A Nothing tag or a code not in the loaded list does nothing, so items left from an
            ' earlier load are ignored after CR_s77FechaCustomizacoes.
            If pTag Is Nothing OrElse Not mCustom.TryGetValue(pTag, sItem) Then Exit Sub
            ' The script host receives the module number, the code, the name and the script, and
            ' the form it returns is kept for later closing.
            mCustomAbertas.Add(ScriptCustomizacao.Executor.Executa(pNroModulo, pTag, sItem(0), sItem(1)))
            CR77Lib.oAudit.CR_Registra("Customização " & pTag & " executada")
        End Sub

        ''' <summary>Closes the customizations still open and forgets the loaded list.</summary>
        Public Sub CR_s77FechaCustomizacoes()
            For Each f As Form In mCustomAbertas
                ' Skips entries that are Nothing or already disposed, so forms the user closed
                ' earlier are not closed again.
                If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
            Next
            mCustomAbertas.Clear()
            ' Clearing the loaded list makes the menu items inert until CR_f77CarregaCustomizacoes
            ' runs again.
            mCustom.Clear()
        End Sub

    End Module

End Namespace
