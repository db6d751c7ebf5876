' CR77Lib services: messages and errors (oErr), formatting (oLib), system options and
' parameters (oFAD), audit trail (oAudit) and access restriction (oSegMgr).

Namespace Global.CR77Lib

    Public Class CRErro

        ' The box every message goes through (tests may put their own here).
        Friend CRL_Caixa As Func(Of String, MsgBoxStyle, String, MsgBoxResult) =
            Function(t As String, e As MsgBoxStyle, c As String) CType(VBLibrary.VB6Methods.MsgBox6(t, e, c), MsgBoxResult)

        Private mEstatica As Form

        ' Text of catalogued message pNro (table CR_MENSAGEM).
        Friend Function CRL_TextoMensagem(ByVal pNro As Integer) As String
            Dim v As Object = Nothing
            Try
                v = CRL_Valor("SELECT texto FROM CR_MENSAGEM WHERE numero = ?", pNro)
            Catch
            End Try
            If v Is Nothing OrElse IsDBNull(v) Then Return "Mensagem " & pNro & " não cadastrada."
            Return CStr(v)
        End Function

        ' Shows catalogued message pNro; the answer is the button the user pressed.
        Public Function CR_Msg(ByVal pNro As Integer, Optional ByVal pEstilo As Integer = 0, Optional ByVal pTitulo As String = "") As MsgBoxResult
            Return CRL_Caixa(CRL_TextoMensagem(pNro), CType(pEstilo, MsgBoxStyle), pTitulo)
        End Function

        ' Shows an error: pTipo 0 = run-time error pCodErro with its description; otherwise
        ' (or without description) catalogued message pCodErro followed by pDescricao.
        Public Function CR_ExibeErros(ByVal pCodErro As Integer, Optional ByVal pDescricao As String = "", Optional ByVal pEstilo As Integer = 16, Optional ByVal pOnde As String = "", Optional ByVal pTipo As Integer = 0) As MsgBoxResult
            Dim texto As String
            If pTipo <> 0 OrElse Trim(pDescricao & "") = "" Then
                texto = CRL_TextoMensagem(pCodErro)
                If Trim(pDescricao & "") <> "" Then texto = texto & vbNewLine & pDescricao
            Else
                texto = "Erro " & pCodErro & ": " & pDescricao
            End If
            Return CRL_Caixa(texto, CType(pEstilo, MsgBoxStyle), pOnde)
        End Function

        ' Handles a run-time error: tells the user (critical box when no style is given) and
        ' writes it to the audit trail.
        Public Function CR_TrataErros(ByVal pCodErro As Integer, ByVal pDescricao As String, ByVal pEstilo As Integer, ByVal pOnde As String) As MsgBoxResult
            If pEstilo = 0 Then pEstilo = MsgBoxStyle.Critical
            Try
                oAudit.CR_Registra("Erro " & pCodErro & " em " & pOnde & ": " & pDescricao)
            Catch
            End Try
            Return CR_ExibeErros(pCodErro, pDescricao, pEstilo, pOnde, 0)
        End Function

        ' Closes the static (non-modal) message window, if one is open.
        Public Sub CR_HideStaticMsg(Optional ByVal pTexto As String = "")
            If mEstatica IsNot Nothing Then
                mEstatica.Close()
                mEstatica = Nothing
            End If
        End Sub

    End Class

    Public Module oLib

        Private ReadOnly CRL_ptBR As New CultureInfo("pt-BR")

        ' Reads a date (Date, "dd/mm/yyyy", "yyyy-mm-dd" or the current culture's form).
        Friend Function CRL_fConverteData(ByVal pValor As Object, ByRef pData As Date) As Boolean
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return False
            If TypeOf pValor Is Date Then
                pData = CDate(pValor)
                Return True
            End If
            Dim s As String = Trim(CStr(pValor))
            If s = "" OrElse s.Replace("/", "").Replace("_", "").Replace("-", "").Trim() = "" Then Return False
            Dim formatos() As String = {"d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "yyyy-M-d", "yyyy-M-d H:mm:ss", "yyyy-M-d H:mm", "yyyy-MM-ddTHH:mm:ss", "d.M.yyyy", "d-M-yyyy"}
            If Date.TryParseExact(s, formatos, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, pData) Then Return True
            Return Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, pData)
        End Function

        ' A date as SQL text: 'YYYY-MM-DD' (with the time when there is one).
        Friend Function CRL_fDataSQL(ByVal d As Date) As String
            If d.TimeOfDay.Ticks = 0 Then Return "'" & d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
            Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        End Function

        ' A date for a WHERE clause of database class pTipoBanco; NULL when empty or invalid.
        Public Function CR_FormatData(ByVal pData As Object, Optional ByVal pTipoBanco As Object = Nothing) As String
            Dim d As Date
            If Not CRL_fConverteData(pData, d) Then Return "NULL"
            Return CRL_fDataSQL(d)
        End Function

        Public Function CR_fFormatData(ByVal pData As Object, Optional ByVal pTipoBanco As Object = Nothing) As String
            Return CR_FormatData(pData, pTipoBanco)
        End Function

        ' A date for the value list of an INSERT/UPDATE; NULL when the field is empty.
        Public Function CR_FormatDataEdit(ByVal pData As Object, ByVal pTipoBanco As Object, Optional ByVal pFormato As String = "") As String
            Return CR_FormatData(pData, pTipoBanco)
        End Function

        ' A numeric database value for calculation (NULL or empty = 0).
        Public Function CR_fFormataValor(ByVal pValor As Object) As Double
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return 0
            If TypeOf pValor Is String Then Return Val(CR_DesformatVlr(CStr(pValor)))
            Return CDbl(pValor)
        End Function

        ' A typed amount ("1.234,56", or as the current culture writes it) as SQL number text "1234.56".
        Public Function CR_DesformatVlr(ByVal pValor As Object) As String
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return "0"
            If Not TypeOf pValor Is String Then Return CDbl(pValor).ToString("R", CultureInfo.InvariantCulture)
            Dim s As String = Trim(CStr(pValor)).Replace(" ", "")
            If s = "" Then Return "0"
            If s.Contains(",") Then s = s.Replace(".", "").Replace(",", ".")
            Dim d As Double
            If Not Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then d = Val(s)
            Return d.ToString("R", CultureInfo.InvariantCulture)
        End Function

        ' Text made safe for a quoted SQL literal.
        Public Function CR_fCheckTexto(ByVal pTexto As Object) As String
            Return (pTexto & "").Replace("\", "\\").Replace("'", "''")
        End Function

        ' A month "MM/AAAA" (or the typed digits "MMAAAA"): crValCompetenciaOk or CpCompetenciaErrada.
        Public Function CR_fValidaCompetencia(ByVal pCompetencia As Object) As CRLib80.crEnumValCompetencia
            Dim s As String = Trim(pCompetencia & "")
            ' year first, as the callers' masks "####/##" (or their digits) give it
            Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(s, "^(\d{4})/?(\d{2})$")
            If m.Success Then
                Dim mes As Integer = CInt(m.Groups(2).Value)
                Dim ano As Integer = CInt(m.Groups(1).Value)
                If mes >= 1 AndAlso mes <= 12 AndAlso ano >= 1900 Then Return CRLib80.crEnumValCompetencia.crValCompetenciaOk
            End If
            Return CRLib80.crEnumValCompetencia.CpCompetenciaErrada
        End Function

        Public Function CR_fUltimoDiaMes(ByVal pMes As Object, ByVal pAno As Object) As Short
            Return CShort(Date.DaysInMonth(CInt(Val(pAno & "")), CInt(Val(pMes & ""))))
        End Function

        Public Function CR_fIsDate(ByVal pData As Object) As Boolean
            Dim d As Date
            Return CRL_fConverteData(pData, d)
        End Function

        ' pTexto right-aligned in pTamanho characters, filled with pCaracter (space when "").
        Public Function CR_fAjustaDireita(ByVal pTexto As Object, ByVal pTamanho As Integer, Optional ByVal pCaracter As String = "") As String
            Dim c As Char = If(pCaracter & "" = "", " "c, pCaracter(0))
            Dim s As String = pTexto & ""
            If s.Length >= pTamanho Then Return s
            Return s.PadLeft(pTamanho, c)
        End Function

        ' pValor cut (not rounded) to pDecimais places.
        Public Function CR_fTrunca(ByVal pValor As Object, ByVal pDecimais As Integer) As Double
            Dim f As Decimal = CDec(Math.Pow(10, pDecimais))
            Return CDbl(Decimal.Truncate(CDec(Val(CR_DesformatVlr(pValor))) * f) / f)
        End Function

    End Module

    Public Class CRFAD

        Private mCodErro As Integer
        Private mMsgErro As String = ""
        Private mTipoErro As Short
        Private mOndeOcorreu As String = ""

        Public ReadOnly Property CR_CodErro() As Integer
            Get
                Return mCodErro
            End Get
        End Property
        Public ReadOnly Property CR_MsgErro() As String
            Get
                Return mMsgErro
            End Get
        End Property
        Public ReadOnly Property CR_TipoErro() As Short
            Get
                Return mTipoErro
            End Get
        End Property
        Public ReadOnly Property CR_OndeOcorreu() As String
            Get
                Return mOndeOcorreu
            End Get
        End Property

        Private Sub CRL_Erro(ByVal pCod As Integer, ByVal pMsg As String, ByVal pOnde As String, ByVal pTipo As Short)
            mCodErro = pCod : mMsgErro = pMsg : mOndeOcorreu = pOnde : mTipoErro = pTipo
        End Sub

        ' Reads system option pOpcao of group pGrupo into pValor. False (pValor "") when it is not set.
        Public Function CR_fGetOpcaoModulo(ByVal pGrupo As Integer, ByVal pOpcao As Integer, ByRef pValor As Object) As Boolean
            Dim v As Object = CRL_Valor("SELECT valor FROM CR_OPCAO_SISTEMA WHERE grupo = ? AND opcao = ?", pGrupo, pOpcao)
            pValor = ""
            If v Is Nothing Then Return False
            pValor = If(IsDBNull(v), "", CStr(v))
            Return True
        End Function

        ' Position of the registration-number grouping of person type pTipoPessoa (0 = none); its code in pCodAgrup.
        Public Function CR_fGetAgrupMatricula(ByVal pTipoPessoa As String, ByRef pCodAgrup As Object) As Short
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT tppCodAgrupMatr, tppPosAgrupMatr FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", pTipoPessoa & "")
            If rs.EOF Then
                pCodAgrup = ""
                Return 0
            End If
            pCodAgrup = rs.Fields("tppCodAgrupMatr").Value & ""
            Return CShort(Val(rs.Fields("tppPosAgrupMatr").Value & ""))
        End Function

        ' Reads system parameter pNroParam into pValor; False when it is not set.
        Public Function CR_fGetParametrosSistema(ByVal pTipoGEF As Integer, ByVal pChave As String, ByVal pSeq As Integer, ByVal pNroParam As Integer, ByRef pValor As Object) As Boolean
            Dim v As Object = CRL_Valor("SELECT valor FROM CR_PARAMETRO_SISTEMA WHERE tipo = ? AND nroParametro = ?", pTipoGEF, pNroParam)
            If v Is Nothing Then
                CRL_Erro(1, "Parâmetro de sistema " & pNroParam & " não cadastrado.", "CR_fGetParametrosSistema", 0)
                Return False
            End If
            pValor = v & ""
            Return True
        End Function

        ' Default payroll of rubric pRubrica (installation parameters) into pFolha; False when none.
        Public Function CR_fGetFolhaRubDef(ByVal pRubrica As Integer, ByVal pFolhaAtual As Object, ByRef pFolha As Object) As Boolean
            Dim v As Object = CRL_Valor("SELECT rubCodFolhaPadrao FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", P_EmpRubrica & "", pRubrica)
            If v Is Nothing OrElse IsDBNull(v) OrElse CStr(v) = "" Then Return False
            pFolha = CStr(v)
            Return True
        End Function

        ' Fits a value into band table pCodTabela (TABELA_FAIXA, chosen in f76SelecaoTabFaixa: the company's
        ' or the shared "000") of validity pDataVig: the first band whose limit is not below pValorIni gives
        ' the percentage; pResultado = pValorFim raised by it (pModo > 0: avos, the percentage times pModo/12).
        ' False + error props when none.
        Public Function CR_fEnquadraValor(ByVal pValorIni As Double, ByVal pValorFim As Double, ByVal pModo As Integer, ByVal pDataVig As Object, ByVal pCodTabela As String, ByRef pResultado As Object) As Boolean
            Try
                Dim d As Date
                If Not CRL_fConverteData(pDataVig, d) Then
                    CRL_Erro(168, "Data de vigência da tabela de faixas inválida.", "CR_fEnquadraValor", 0)
                    Return False
                End If
                Dim v As Object = CRL_Valor("SELECT tbfPercentual FROM TABELA_FAIXA WHERE tbfCodEmpresa IN (?, '000') AND tbfCodTabela = ? AND tbfDtInicVigencia = ? AND tbfValorFaixa >= ? ORDER BY CASE WHEN tbfCodEmpresa = '000' THEN 1 ELSE 0 END, tbfValorFaixa", CR77LibLogin.HSIS.CodEmpresa & "", pCodTabela & "", d, pValorIni)
                If v Is Nothing OrElse IsDBNull(v) Then
                    CRL_Erro(179, "Valor " & Format(pValorIni, "#,##0.00") & " fora da tabela de faixas " & pCodTabela & ".", "CR_fEnquadraValor", 0)
                    Return False
                End If
                pResultado = pValorFim * (1 + CDbl(v) / 100 * If(pModo > 0, pModo / 12, 1))
                Return True
            Catch ex As Exception
                CRL_Erro(Err.Number, ex.Message, "CR_fEnquadraValor", 0)
                Return False
            End Try
        End Function

    End Class

    Public Module oAudit

        Public CR_aUserID As String = ""
        Public CR_aCodEmpresa As String = ""

        ' Writes a line to the audit trail (user, company, module, date).
        Public Sub CR_Registra(ByVal pTexto As String)
            CRL_Executa("INSERT INTO CR_AUDITORIA (data, usuario, empresa, modulo, texto) VALUES (?, ?, ?, ?, ?)",
                        Now, If(CR_aUserID <> "", CR_aUserID, CR77LibLogin.HSIS.UsrNome & ""), If(CR_aCodEmpresa <> "", CR_aCodEmpresa, CR77LibLogin.HSIS.CodEmpresa & ""),
                        CInt(CR77LibLogin.HSIS.NroModulo), Left(pTexto & "", 255))
        End Sub

    End Module

    Public Module oSegMgr

        ' Restriction of the current user in the current company (0 none, 2 branches, 3 branches and lotações).
        Public CR_Restricao As Short

        ' Restriction type of the user in company pCodEmpresa (administrators: none); also kept in CR_Restricao.
        Public Function CR_TipoRestricao(ByVal pCodEmpresa As String) As Short
            Dim t As Short = 0
            If CR77LibLogin.HSIS.UsrNivel <> 0 Then
                Dim v As Object = CRL_Valor("SELECT tipoRestricao FROM CR_USUARIO_EMPRESA WHERE usrCodigo = ? AND empCodigo = ?", UCase(CR77LibLogin.HSIS.UsrNome & ""), pCodEmpresa & "")
                If v IsNot Nothing AndAlso Not IsDBNull(v) Then t = CShort(v)
            End If
            CR_Restricao = t
            Return t
        End Function

    End Module

End Namespace
