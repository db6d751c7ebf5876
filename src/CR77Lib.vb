' The suite's own library (CR77Lib): globals, enumerations, messages, formatting, options,
' audit and security helpers that the module's screens and data classes call.

Namespace Global.CR77Lib

    Public Enum TipoErros As Short
        CR_Erro = 16
    End Enum

    ' Enumerations and constants shared by the suite's modules.
    Public Module basEnumeradores
        Public Enum gRetornoTipos As Short
            CR_OK = 0
            CR_EOF = 1
            CR_Interno = 2
            CR_Retentar = 4
            CR_JaExist = 15
            CR_NaoExist = 45
        End Enum
        Public Enum gErrorTipos As Short
            CR_Critico = 16
        End Enum
        Public Enum gAcao As Short
            CR_Inclusao = 1
            CR_Alteracao = 2
        End Enum
        ' Database classes (value of HSIS.BDClasse); 3 runs the generic SQL.
        Public Enum crEnumBDClasse As Short
            BD_ACCESS = 0
            BD_ORACLE = 1
            BD_MSSQL = 2
            BD_MYSQL = 3
            BD_DB2 = 4
        End Enum
        ' 5th argument of CR_ExibeErros: 0 = a run-time error with its description, 1 = a catalogued message.
        Public Enum crEnumTipoErro As Short
            ERR_FATAL = 0
            ERR_MENSAGEM = 1
        End Enum
        Public Enum CR_enumModuloCliente As Short
            CR_enumCES = 3
        End Enum
        Public Enum CR_enumOpcoes_AColunas As Short
            CR_enumCESTabelaSalarialVariavel = 10
        End Enum
        Public Enum CR_enumRelatorioAcao As Short
            PrintOut = 1
        End Enum
        Public Enum crModoAcesso As Short
            MODOP_INCLUI = 1
            MODOP_ALTERA = 2
        End Enum
        Public Enum crFormShowModal As Short
            vbModeless = 0
            vbModal = 1
        End Enum

        Public Const cr16TratarErro As Short = 16
        Public Const cCR_16 As Short = 16
        Public Const CR_TRAPERRO As Short = 16

        ' Characteristic codes (CR_fGetDescrCarac).
        Public Const CR_CARAC_MTV_ALT_SALARIAL As String = "HSTSALAR"
        Public Const CR_CARAC_TP_DOC As String = "TPDOCHST"

        ' Catalogued message numbers (texts in table CR_MENSAGEM).
        Public Const CR_MSG_ExcluiRegCorrente As Integer = 12
        Public Const CR_Show_General_Crit As Integer = 901
        Public Const CR_SHOW_Motivo_Historico As Integer = 902
        Public Const CR_Show_General_Data_Alteracao_Original As Integer = 903
        Public Const CR_SHOW_Codigo_Do_Cargo As Integer = 904
        Public Const CR_SHOW_Denominacao_Codigo_Cargo As Integer = 905
        Public Const CR_Show_General_Data_Vigencia As Integer = 906
        Public Const CR_Show_Inv_Nro_Nivel_Error As Integer = 907
        Public Const CR_SHOW_Valor_Invalido As Integer = 908
        Public Const CR_Show_Cod_Empresa_Error As Integer = 909
        Public Const CR_SHOW_OBRIGATORIO As Integer = 910
        Public Const CR_SHOW_Nro_Filial_Inexistente As Integer = 911
        Public Const CR_SHOW_Matricula_Error As Integer = 912
        Public Const CR_Show_Inv_Nro_Registro_Error As Integer = 913
        Public Const CR_SHOW_DATA_INV As Integer = 914
        Public Const CR_SHOW_Tabela_Gratificacoes As Integer = 915
        Public Const CR_Show_Cod_Gratificacao As Integer = 916
        Public Const CR_Show_Inv_Value_Error As Integer = 917
        Public Const CR_Show_Inv_Var_Percent_Error As Integer = 918
        Public Const CR_SHOW_Nro_Registro_Inexistente As Integer = 919
        ' Message shown when a privilege is refused.
        Public Const CR_MSG_SemPrivilegio As Integer = 920

        ' Privileges used bare (same values as CRSegMgr80.crEnumPrivilegios).
        Public Const crPrivInclui As Short = 2
        Public Const crPrivExclui As Short = 3
        Public Const crPrivImprime As Short = 4
        Public Const crUsrExcluir As Short = 3
        ' Edit mode of a screen (liModoEdicao): 0 editing a record (1 is including).
        Public Enum crEnumModoEdicao As Short
            crEdicao = 0
        End Enum
        ' Return code of an edit window (P_CodRetorno): 0 when it was cancelled.
        Public Enum crEnumRetorno As Short
            RET_CANCEL = 0
        End Enum
    End Module

    ' Connection data handed to the report engine.
    Public Class CR_tRegConexao
        Public FonteDados As String = ""
        Public UserID As String = ""
        Public UserPWD As String = ""
    End Class

    Public Structure CR_tModulo
        Public Nome As String
    End Structure

    ' The suite's globals and general routines.
    Public Module basGeral

        ' Company that owns each shared table (set when the company starts).
        Public P_EmpCargo As String = ""
        Public P_EmpLotac As String = ""
        Public P_EmpTabSalar As String = ""
        Public P_EmpRubrica As String = ""
        Public P_EmpTpFolha As String = ""
        Public P_EmpPrest As String = ""
        Public P_EmpBenef As String = ""
        Public P_EmpHorar As String = ""

        Public I_ProcGeracaoAtivo As Short
        Public I_sArgRet As String = ""
        Public I_dArgRet As Object
        Public I_ModoArredonda As Short
        Public I_IntervArredondam As Double
        Public I_TempoMaxInatividade As Integer
        Public I_TempoAnterior As Integer
        Public I_ModBloqInatRestAcesso As Boolean
        Public I_PacRelTime As Short
        Public I_RestricaoHorario As Short
        Public I_sCodTbFaixas As String = ""
        Public I_dDtVigTbFaixas As Object
        Public I_PrivHistSal As String = ""

        Public oSQL As New CRSql80.CRSql
        Public oErr As New CRErro
        Public oFAD As New CRFAD
        Public oModObj As New CRModObj

        ' The data classes that import CR77Lib.oErr call the error handler unqualified.
        Public Function CR_TrataErros(ByVal pCodErro As Integer, ByVal pDescricao As String, ByVal pEstilo As Integer, ByVal pOnde As String) As MsgBoxResult
            Return oErr.CR_TrataErros(pCodErro, pDescricao, pEstilo, pOnde)
        End Function
        Public CR_oRegConexao As New CR_tRegConexao
        ' Modules of the suite by number (HSIS.NroModulo).
        Public CR_vModulo() As CR_tModulo = CRL_Modulos()

        Private Function CRL_Modulos() As CR_tModulo()
            Dim v(3) As CR_tModulo
            v(3).Nome = "Cargos e Salários"
            Return v
        End Function

        ' ---- database helpers (values always go as parameters) ----
        Friend Function CRL_Comando(ByVal pSQL As String, ByVal pValores() As Object) As ADODB.Command
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
            cmd.CommandText = pSQL
            cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            For Each v As Object In pValores
                Dim t As ADODB.DataTypeEnum = ADODB.DataTypeEnum.adVarChar
                If TypeOf v Is Date Then
                    t = ADODB.DataTypeEnum.adDate
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                    t = ADODB.DataTypeEnum.adDouble
                ElseIf TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Long OrElse TypeOf v Is Byte Then
                    t = ADODB.DataTypeEnum.adInteger
                End If
                cmd.Parameters.Append(cmd.CreateParameter("", t, ADODB.ParameterDirectionEnum.adParamInput, 255, If(v Is Nothing, DBNull.Value, v)))
            Next
            Return cmd
        End Function

        Friend Function CRL_Consulta(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            Return CRL_Comando(pSQL, pValores).Execute()
        End Function

        Friend Function CRL_Executa(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Integer
            Dim n As Object = 0
            CRL_Comando(pSQL, pValores).Execute(n)
            Return CInt(Val(n & ""))
        End Function

        ' First column of the first row, or Nothing when there is no row.
        Friend Function CRL_Valor(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Object
            Dim rs As ADODB.Recordset = CRL_Comando(pSQL, pValores).Execute()
            If rs.EOF Then Return Nothing
            Return rs.Fields(0).Value
        End Function

        ' ---- security ----

        ' Tests privilege pTipo (a position of the privilege string, see crEnumPrivilegios) in pPriv.
        ' Administrators (level 0) hold every privilege. With pSilencioso = 0 a refusal is told to the user.
        Public Function CR_f76ChecaUsrPriv(ByVal pPriv As String, ByVal pTipo As Integer, Optional ByVal pSilencioso As Integer = 0) As Boolean
            If CR77LibLogin.HSIS.UsrNivel = 0 Then Return True
            Dim s As String = pPriv & ""
            Dim ok As Boolean = False
            If pTipo >= 1 AndAlso pTipo <= s.Length Then
                ok = InStr("1SsXx", Mid(s, pTipo, 1)) > 0
            End If
            If Not ok AndAlso pSilencioso = 0 Then
                oErr.CR_Msg(CR_MSG_SemPrivilegio, MsgBoxStyle.Exclamation, "Privilégio")
            End If
            Return ok
        End Function

        ' Full name of a report file: <program folder>/Relatorios/<name>.rpt; with pCliente, the
        ' customer's own copy (Relatorios/<CustomID>/) when it exists.
        Public Function CR_f76MontaNomeExterno(ByVal pNome As String, Optional ByVal pCliente As Boolean = False, Optional ByVal pTipo As Short = 0) As String
            Dim dir As String = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Relatorios")
            Dim arq As String = pNome & ".rpt"
            If pCliente AndAlso CR77LibLogin.HSIS.CustomID & "" <> "" Then
                Dim c As String = System.IO.Path.Combine(dir, CR77LibLogin.HSIS.CustomID, arq)
                If System.IO.File.Exists(c) Then Return c
            End If
            Return System.IO.Path.Combine(dir, arq)
        End Function

        ' Full path of the help file, next to the program.
        Public Function CR_f76SetCaminhoAjuda(ByVal pArquivo As String) As String
            Return System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, pArquivo)
        End Function

        ' Gives the form and its controls the form's help context (the module's help topic).
        Public Sub setaHelpContextID(ByVal pForm As Object)
            Dim f As Form = TryCast(pForm, Form)
            If f Is Nothing Then Exit Sub
            Dim id As Integer = CR77LibLogin.HSIS.NroModulo * 1000
            CRL_SetaHelp(f, id)
        End Sub

        Private Sub CRL_SetaHelp(ByVal c As Control, ByVal id As Integer)
            Dim p As Reflection.PropertyInfo = c.GetType().GetProperty("HelpContextID")
            If p IsNot Nothing AndAlso p.CanWrite Then
                If CInt(p.GetValue(c, Nothing)) = 0 Then p.SetValue(c, Convert.ChangeType(id, p.PropertyType), Nothing)
            End If
            For Each f As Control In c.Controls
                CRL_SetaHelp(f, id)
            Next
        End Sub

        ' Report selection formula limiting branches/lotações to those the user may see
        ' (pTipoRestricao: 0/1 none, 2 branches, 3 branches and lotações). "" = no limit.
        Public Function CR_GetSqlRelRestricao(ByVal pCodEmpresa As String, ByVal pCampoFilial As String, ByVal pCampoLotacao As String, ByVal pTipoRestricao As Integer) As String
            If CR77LibLogin.HSIS.UsrNivel = 0 OrElse pTipoRestricao <= 1 Then Return ""
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT NroFilial, CodLotacao FROM CR_USUARIO_ACESSO WHERE usrCodigo = ? AND CodEmpresa = ?", UCase(CR77LibLogin.HSIS.UsrNome & ""), pCodEmpresa & "")
            Dim partes As New List(Of String)
            While Not rs.EOF
                Dim s As String = pCampoFilial & " = " & CStr(rs.Fields("NroFilial").Value)
                If pTipoRestricao >= 3 AndAlso rs.Fields("CodLotacao").Value & "" <> "" Then
                    s = "(" & s & " AND " & pCampoLotacao & " = '" & Replace(rs.Fields("CodLotacao").Value & "", "'", "''") & "')"
                End If
                partes.Add(s)
                rs.MoveNext()
            End While
            If partes.Count = 0 Then Return "(" & pCampoFilial & " = -1)"
            Return "(" & String.Join(" OR ", partes) & ")"
        End Function

        ' True when the user may see lotação pLotacao of branch pNroFilial.
        Public Function CR_GetAcessoLotacao(ByVal pCodEmpresa As String, ByVal pNroFilial As Object, ByVal pLotacao As String, ByVal pTipoRestricao As Integer) As Boolean
            If CR77LibLogin.HSIS.UsrNivel = 0 OrElse pTipoRestricao <= 1 Then Return True
            Dim sql As String = "SELECT COUNT(*) FROM CR_USUARIO_ACESSO WHERE usrCodigo = ? AND CodEmpresa = ? AND NroFilial = ?"
            If pTipoRestricao >= 3 Then
                Return CInt(CRL_Valor(sql & " AND (CodLotacao = ? OR CodLotacao IS NULL OR CodLotacao = '')", UCase(CR77LibLogin.HSIS.UsrNome & ""), pCodEmpresa & "", CInt(Val(pNroFilial & "")), pLotacao & "")) > 0
            End If
            Return CInt(CRL_Valor(sql, UCase(CR77LibLogin.HSIS.UsrNome & ""), pCodEmpresa & "", CInt(Val(pNroFilial & "")))) > 0
        End Function

        ' Puts the global progress window back to its starting state.
        Public Sub CR_sResetProgresso()
            With CR77Lib.oProgresso
                .CR_iAtivaGlobal = False
                .CR_iPercGlobal = 0
                .CR_Termina()
            End With
        End Sub

        Public Function f77ExisteColunaTabela(ByVal pTabela As String, ByVal pColuna As String) As Boolean
            Return oModObj.CR_f77ExisteColunaTabela(pTabela, pColuna)
        End Function

        ' Shows the error held in pErr (ErrObject) for operation pOnde.
        Public Sub CR_s77ExibeMsg(ByVal pErr As Object, ByVal pOnde As String)
            oErr.CR_ExibeErros(CInt(pErr.Number), CStr(pErr.Description), MsgBoxStyle.Critical, pOnde, 0)
        End Sub

        ' Lists the companies the user may use ("COD - Nome") in pLista; the current one selected.
        Public Sub CR_sCarregaEmpresasLstBox(ByVal pLista As Object, ByVal pUsuario As String, ByVal pNivel As Integer, ByVal pCodEmpresa As String)
            Dim rs As ADODB.Recordset
            If pNivel = 0 Then
                rs = CRL_Consulta("SELECT empCodEmpresa, empRazaoSocial FROM EMPRESA ORDER BY empCodEmpresa")
            Else
                rs = CRL_Consulta("SELECT E.empCodEmpresa, E.empRazaoSocial FROM EMPRESA E, CR_USUARIO_EMPRESA U WHERE U.empCodigo = E.empCodEmpresa AND U.usrCodigo = ? ORDER BY E.empCodEmpresa", UCase(pUsuario & ""))
            End If
            pLista.Clear()
            While Not rs.EOF
                pLista.AddItem(rs.Fields("empCodEmpresa").Value & " - " & rs.Fields("empRazaoSocial").Value)
                If rs.Fields("empCodEmpresa").Value & "" = pCodEmpresa Then pLista.Selected(pLista.ListCount - 1) = True
                rs.MoveNext()
            End While
        End Sub

        ' Places the form at the left of the MDI area (pModo 0) or centres it (pModo 1).
        Public Sub CR_s77SetLeftPos(ByVal pForm As Object, ByVal pModo As Integer)
            Dim f As Form = TryCast(pForm, Form)
            If f Is Nothing Then Exit Sub
            Dim area As Size = If(f.MdiParent IsNot Nothing, f.MdiParent.ClientSize, Screen.PrimaryScreen.WorkingArea.Size)
            If pModo = 0 Then
                f.Left = 0
            Else
                f.Left = Math.Max(0, (area.Width - f.Width) \ 2)
            End If
            f.Top = Math.Max(0, If(pModo = 0, 0, (area.Height - f.Height) \ 2))
        End Sub

    End Module

End Namespace
