''' <summary>
''' Records, enums and constants of the module shared by its screens and data classes.
''' </summary>
Friend Module C_Estruturas

	'Abas da tela de Histórico Salarial (índice da aba em SSTab1)
	Public Const CONST_TAB_HISTSAL As Short = 0
	Public Const CONST_TAB_HISTGRAT As Short = 1
	Public Const CONST_TAB_HISTREMCOMP As Short = 2
	Public Const CONST_TAB_HISTSALGRADE As Short = 3

	'Modo de edição (1 inclusão, 0 alteração, como em P_ModoOperacao)
	Public Const CONST_MODO_INCLUSAO As Short = 1
	Public Const CONST_MODO_EDICAO As Short = 0

	'Colunas da grade de Grupos de Atividades
	Public Const crColCodigo As Short = 0
	Public Const crColDenominacao As Short = 1

End Module

''' <summary>Opções do módulo, carregadas em C_sCarregaOpcoes.</summary>
Friend Structure TD_Opcoes
	Dim EnquadramSalarial As Short
	Dim LimiteVlrHora As Double
	Dim ConsideraMinMax As Short
	Dim VincMultplGrupoCargo As Boolean
	Dim VerificaSalNovo As Boolean
	Dim AprovReajuste As Short
	Dim RtgDecimal As Boolean
	Dim RtgSemAdic As Boolean
	Dim HistSalObrigatorio As Boolean
	Dim DataAltOriginal As Boolean
End Structure

''' <summary>Privilégios do usuário por cadastro (texto de privilégios individuais).</summary>
Friend Structure TD_Privilegio
	Dim GrupoAtiv As String
	Dim Cargos As String
	Dim TabSal As String
	Dim TabSalRef As String
	Dim TabGrat As String
	Dim SolicAltSal As String
	Dim VTLinhas As String
	Dim VTLinIndiv As String
	Dim VTAquis As String
End Structure

''' <summary>Recurso do sistema e o privilégio do usuário nele.</summary>
Friend Structure TD_Recurso
	Dim CodRecurso As String
	Dim Privilegio As String
End Structure

''' <summary>Informações de cargo (declarado em C_CES, sem campos lidos).</summary>
Friend Structure TD_InfoCargo
End Structure

''' <summary>Fator de grau (declarado em C_CES, sem campos lidos).</summary>
Friend Structure TD_FatorGrau
End Structure

''' <summary>Registro de histórico de gratificação (declarado em C_CES, sem campos lidos).</summary>
Friend Structure TD_RegHistGrat
End Structure

''' <summary>Registro de histórico salarial (declarado em C_CES, sem campos lidos).</summary>
Friend Structure TD_RegHistSal
End Structure

''' <summary>Modo de MontaSet de o76TabSalRef: só cabeçalhos, ou cabeçalhos com suas datas.</summary>
Friend Enum crEnumTBRModoMontaSet
	e0tbrSemDatas = 0
	e1tbrComDatas = 1
	'o76TabSalRef.MontaSet lê só o cabeçalho neste modo, o mesmo de e0tbrSemDatas
	e1tbrPadrao = 0
End Enum

''' <summary>Modo de MontaSet de o76TabelaSalarial: só cabeçalhos, ou cabeçalhos com suas datas.</summary>
Friend Enum crEnumTBSModoMontaSet
	e0tbsSemDatas = 0
	e1tbsComDatas = 1
End Enum

''' <summary>Situação de uma solicitação de alteração salarial.</summary>
Friend Enum hSituacao
	h0Aberta = 0
	h1Aprovada = 1
	h2NaoAprovada = 2
	h3Todas = 3
End Enum

''' <summary>
''' Runs SQL whose values are ? markers, filled in order, and turns screen dates into dates.
''' </summary>
Friend Module C_DadosSql

	Friend Function CES_fExecSql(ByVal pCn As ADODB.Connection, ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
		Dim cmd As New ADODB.Command
		cmd.ActiveConnection = pCn
		cmd.CommandText = pSql
		cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
		For Each v As Object In pValores
			cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVariant, ADODB.ParameterDirectionEnum.adParamInput, 0, v))
		Next
		Return cmd.Execute()
	End Function

	''' <summary>A date typed as dd/mm/yyyy (or already a Date) as a Date; empty gives DBNull.</summary>
	Friend Function CES_fData(ByVal pValor As Object) As Object
		If pValor Is Nothing OrElse IsDBNull(pValor) Then Return DBNull.Value
		If TypeOf pValor Is Date Then Return pValor
		Dim s As String = Trim(CStr(pValor))
		If s = "" OrElse s = "__/__/____" Then Return DBNull.Value
		Dim d As Date
		If Date.TryParseExact(s, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
		Return CDate(s)
	End Function

End Module

''' <summary>
''' What the module's data classes share: BD/TipoBanco, the open set walked by LeProximo, Retorno
''' (0 row read, 1 no more rows, 2 error; 15 key exists on insert, 45 key missing on update).
''' </summary>
Friend MustInherit Class oDadosBase
	Protected mCn As ADODB.Connection
	Protected mRetorno As Short
	Protected mTotalSet As Boolean
	Protected mTipoBanco As Short = -1
	Protected mChaveExiste As Boolean
	Protected mBuscou As Boolean

	Public Property BD() As ADODB.Connection
		Get
			Return mCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			' As in the sibling classes, giving a connection turns TotalSet on.
			mCn = Value
			mTotalSet = True
		End Set
	End Property

	Public ReadOnly Property Retorno() As Short
		Get
			Return mRetorno
		End Get
	End Property

	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mTotalSet = Value
		End Set
	End Property

	Public WriteOnly Property TipoBanco() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property


	''' <summary>Checks BD is set; shows message 1002 and sets Retorno 2 when it is not.</summary>
	Protected Function TemConexao(ByVal pMetodo As String) As Boolean
		If mCn Is Nothing Then
			CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: " & pMetodo, 1)
			mRetorno = 2
			Return False
		End If
		Return True
	End Function

	Protected Function Exec(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
		Return CES_fExecSql(mCn, pSql, pValores)
	End Function

	Protected Sub Erro(ByVal pMetodo As String, ByVal ex As Exception)
		CR77Lib.oErr.CR_ExibeErros(Err.Number, ex.Message, 16, "Método: " & pMetodo, 0)
		mRetorno = 2
	End Sub

	''' <summary>Records whether the key row exists, for Salva to choose insert or update.</summary>
	Protected Function ChaveExiste(ByVal pSql As String, ByVal ParamArray pValores() As Object) As Boolean
		mBuscou = False
		If Not TemConexao("BuscaChave") Then Return False
		Try
			mChaveExiste = Not Exec(pSql, pValores).EOF
			mBuscou = True
		Catch ex As Exception
			Erro("BuscaChave", ex)
			mChaveExiste = False
		End Try
		Return mChaveExiste
	End Function

	''' <summary>
	''' For Salva after BuscaChave: 1 insert, 0 update; -1 when refused (Retorno 15 key exists on
	''' insert, 45 key missing on update, 2 BuscaChave not run).
	''' </summary>
	Protected Function ModoSalva(ByVal pModo As Short) As Short
		If Not mBuscou Then
			CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
			mRetorno = 2
			Return -1
		End If
		If pModo = 1 Then
			If mChaveExiste Then mRetorno = 15 : Return -1
			Return 1
		End If
		If Not mChaveExiste Then mRetorno = 45 : Return -1
		Return 0
	End Function

End Class

''' <summary>A data class that opens a set (MontaSet) and walks it with LeProximo.</summary>
Friend MustInherit Class oDadosSet
	Inherits oDadosBase

	Protected mRs As ADODB.Recordset

	''' <summary>Copies the current row of mRs into the properties.</summary>
	Protected MustOverride Sub MoveDados()

	''' <summary>Opens the set and reads its first row (Retorno 0), or Retorno 1 when empty.</summary>
	Protected Sub AbreSet(ByVal pSql As String, ByVal ParamArray pValores() As Object)
		If Not TemConexao("MontaSet") Then Exit Sub
		Try
			mRs = Exec(pSql, pValores)
			If mRs.EOF Then
				mRetorno = 1
			Else
				MoveDados()
				mRetorno = 0
			End If
		Catch ex As Exception
			Erro("MontaSet", ex)
		End Try
	End Sub

	Public Sub LeProximo()
		If mRs Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		Try
			mRs.MoveNext()
			If mRs.EOF Then
				mRetorno = 1
			Else
				MoveDados()
				mRetorno = 0
			End If
		Catch ex As Exception
			Erro("LeProximo", ex)
		End Try
	End Sub

	''' <summary>The column of the current row, or pVazio when it is null.</summary>
	Protected Function Campo(ByVal pNome As String, ByVal pVazio As Object) As Object
		Dim v As Object = mRs.Fields(pNome).Value
		If IsDBNull(v) OrElse v Is Nothing Then Return pVazio
		Return v
	End Function
End Class
