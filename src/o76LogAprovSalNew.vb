' Maps rows of table RGL_LOG_APROVACAO, keyed by CodPessoa, onto in-memory fields, and reads,
' inserts, updates and deletes them through an ADO connection that the caller supplies. Callers
' set BDConexao and BDClasse first. BuscaChave then records whether a row exists for CodPessoa,
' and Salva uses that to choose between INSERT and UPDATE. MontaSet opens a recordset of the login
' company's rows filtered by how many approver slots are filled, sMoveDados copies the current row
' into the fields, and LeProximo advances it. Results come back through Retorno: 0 success, 1 no
' row, 2 error, with other codes for specific mismatches.
Option Strict Off
Option Explicit On


Friend Class o76LogAprovSalNew
	Implements IDisposable

	'local variable(s) to hold property value(s)
	Private mvarChaveExiste As Boolean 'local copy
	''' <summary>
	''' True only after BuscaChave has run without error. Salva refuses to write while it is False,
	''' so BuscaChave must be called before each first save.
	''' </summary>
	Private mvarBuscaChave As Boolean 'local copy
	''' <summary>
	''' Connection handed in through BDConexao and used by every query here. This class never opens
	''' or closes it.
	''' </summary>
	Private mCnx As ADODB.Connection
	''' <summary>
	''' Recordset opened by MontaSet. It is the cursor that LeProximo advances and sMoveDados reads
	''' from.
	''' </summary>
	Private mDset As ADODB.Recordset
	''' <summary>
	''' Status code exposed through Retorno. Each method sets it on exit, except where noted.
	''' </summary>
	Private mRetorno As Short
	Private mTotalSet As Boolean
	Private mOrdemSet As Short
	''' <summary>
	''' Database class passed to the date-formatting helpers. The value -1 means it has not been
	''' set, and BuscaChave and MontaSet stop in that case.
	''' </summary>
	Private mTipoBanco As Short
	
	Private mCodPessoa As Integer
	''' <summary>
	''' Holds either the column value or "" when the column was null. The INSERT in Salva writes
	''' NULL for a blank value, and the UPDATE uses it in its WHERE clause.
	''' </summary>
	Private mDataAlteracao As Object
	Private mCodMotivo As String
	Private mCodEmpresaCargo As String
	Private mCodCargo As String
	Private mDenominacao As String
	Private mValorSalario As Double
	Private mVariacaoPercentual As Double
	Private mCodGrupo As String
	Private mCodClasse As String
	Private mCodTabela As String
	''' <summary>
	''' Same convention as mDataAlteracao: "" stands for a null date after a load.
	''' </summary>
	Private mDataVigencia As Object
	Private mNroNivel As Short
	Private mCodEmpresa As String
	Private mNroFilial As Short
	Private mNroRegistro As Integer
	Private mNroMatricula As Integer
	''' <summary>
	''' Three approver slots. EditaUsuarioAprovacao and the ProximoUsuarioAprovacao methods fill
	''' them in order, and MontaSet selects rows by which slots are still empty.
	''' </summary>
	Private mUsuarioAprovador01 As String
	Private mUsuarioAprovador02 As String
	Private mUsuarioAprovador03 As String
	Private mLogPessoal0 As String
	Private mLogPessoal1 As String
	Private mLogPessoal2 As String
	Private mLogPessoal3 As String
	Private mAvalDesemp0 As String
	Private mAvalDesemp1 As String
	Private mAvalDesemp2 As String
	Private mAvalDesemp3 As String

	''' <summary>
	''' String fields start as "" so that a Salva made without a prior load writes empty literals.
	''' Numeric fields stay 0 and both date objects stay Nothing. mTipoBanco starts at -1 so that
	''' queries refuse to run until BDClasse is set.
	''' </summary>
	Public Sub New()
		MyBase.New()
		mvarChaveExiste = False
		mvarBuscaChave = False
		mCnx = Nothing
		mDset = Nothing
		mTipoBanco = - 1
		mCodMotivo = ""
		mCodEmpresaCargo = ""
		mCodCargo = ""
		mDenominacao = ""
		mCodGrupo = ""
		mCodClasse = ""
		mCodTabela = ""
		mCodEmpresa = ""
		mUsuarioAprovador01 = ""
		mUsuarioAprovador02 = ""
		mUsuarioAprovador03 = ""
		mLogPessoal0 = ""
		mLogPessoal1 = ""
		mLogPessoal2 = ""
		mLogPessoal3 = ""
		mAvalDesemp0 = ""
		mAvalDesemp1 = ""
		mAvalDesemp2 = ""
		mAvalDesemp3 = ""
		Class_Initialize_VB6()
	End Sub

	''****************************************
	''Seleciona chave
	''****************************************
	Public Function BuscaChave() As Boolean
		' Any runtime error jumps to TrataErro, which reports it, clears mvarBuscaChave and
		' returns False. A failed lookup therefore also blocks Salva.
		On Error GoTo TrataErro
		
		Dim vSql As String
		Dim mRset As ADODB.Recordset
		vSql = ""
		
		' Without a connection the lookup stops with mRetorno 2 and returns False.
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
			mRetorno = 2
			Exit Function
		End If
		' When BDClasse was never set, the method returns False and leaves mvarBuscaChave as it
		' was.
		If mTipoBanco = - 1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
			Exit Function
		End If
		vSql = "SELECT * FROM RGL_LOG_APROVACAO"
		vSql = vSql & " WHERE "
		
		' The key is CodPessoa alone. If CodPessoa was never assigned, the query searches for 0.
		vSql = vSql & " CodPessoa = " & CStr(mCodPessoa)
		
		mRset = mCnx.Execute(vSql)
		' Only the presence of a row matters. The recordset is not kept, and no fields are loaded
		' from it.
		If mRset.EOF Then
			mvarChaveExiste = False
			BuscaChave = False
		Else
			mvarChaveExiste = True
			BuscaChave = True
		End If
		' Marks that a lookup has run, which Salva requires. Changing CodPessoa afterwards does
		' not reset this or mvarChaveExiste.
		mvarBuscaChave = True
TrataSaida: 
		Exit Function
TrataErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: BuscaChave", 0)
		mvarBuscaChave = False
		BuscaChave = False
		Resume TrataSaida
	End Function
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		' Releases the reference to the recordset only. mCnx belongs to the caller and is left
		' untouched.
		mDset = Nothing
	End Sub
	''************************************************************************************************************
	''TRATAMENTO DE SET, PROPRIEDADE, RETORNO E AUXILIARES
	''************************************************************************************************************
	'''''Seta a Classe do BD
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			' Stored as is. Any value other than -1 lets BuscaChave and MontaSet proceed.
			mTipoBanco = Value
		End Set
	End Property
	'''''Seta a Conexão com o BD
	Public Property BDConexao() As ADODB.Connection
		Set(ByVal Value As ADODB.Connection)
			' Replaces the connection used by all later calls.
			mCnx = Value
			mTotalSet = True
		End Set
        Get
            BDConexao = mCnx
        End Get
	End Property
	'''''Retorna um codigo de status
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mRetorno
		End Get
	End Property
	Public WriteOnly Property TotalSet() As Integer
		Set(ByVal Value As Integer)
			' CBool maps 0 to False and any other number to True.
			mTotalSet = CBool(Value)
		End Set
	End Property
	''XOrdena/MovePrimeiro/Proximo/Ultimo e NumKey
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property
	
	''' <summary>
	''' Returns True when the query yields at least one row. That requires person pCodPessoa to
	''' exist in PESSOA_PESS with pesUserId equal to the current login name and pesLogin 'OPERADOR'.
	''' There is no error handler, so a failure reaches the caller. The Short parameter limits
	''' pCodPessoa to 32767.
	''' </summary>
	Public Function fValidaUsuario1(ByVal pCodPessoa As Short) As Boolean
		Dim mSql As String
		mSql = "SELECT * FROM"
		mSql = mSql & " PESSOA_PESS, RGL_LOG_APROVACAO"
		mSql = mSql & " Where"
		' Single quotes in the login name are doubled so that the name stays inside the SQL
		' literal.
		mSql = mSql & " PESSOA_PESS.pesUserId =" & "'" & Replace(CR77LibLogin.HSIS.UsrNome, "'", "''") & "'"
		mSql = mSql & " AND PESSOA_PESS.pesLogin = 'OPERADOR'"
		mSql = mSql & " AND PESSOA_PESS.pesCodPessoa =" & pCodPessoa
		Dim pRset As ADODB.Recordset
		pRset = mCnx.Execute(mSql)
		If Not pRset.EOF Then
			fValidaUsuario1 = True
		Else
			fValidaUsuario1 = False
		End If
	End Function
	
	''' <summary>
	''' Returns True when pCodPessoa is an OPERADOR whose user id is registered in
	''' CES_TIPO_APROVADOR with TipoAprovador 2 for lotation pCodLotac. Errors are not handled here.
	''' </summary>
	Public Function fValidaUsuario2(ByVal pCodPessoa As Short, ByVal pCodLotac As String) As Boolean
		Dim mSql As String
		mSql = "SELECT * FROM"
		mSql = mSql & " PESSOA_PESS, RGL_LOG_APROVACAO, CES_TIPO_APROVADOR"
		mSql = mSql & " Where"
		mSql = mSql & " PESSOA_PESS.pesUserId = CES_TIPO_APROVADOR.CodUsuario"
		mSql = mSql & " AND PESSOA_PESS.pesLogin = 'OPERADOR'"
		mSql = mSql & " AND PESSOA_PESS.pesCodPessoa =" & pCodPessoa
		mSql = mSql & " AND CES_TIPO_APROVADOR.TipoAprovador = 2"
		mSql = mSql & " AND CES_TIPO_APROVADOR.CodLotacao =" & "'" & Replace(pCodLotac, "'", "''") & "'"
		Dim pRset As ADODB.Recordset
        pRset = mCnx.Execute(mSql)
        If Not pRset.EOF Then
            fValidaUsuario2 = True
        Else
            fValidaUsuario2 = False
        End If
    End Function
	
	''' <summary>
	''' Records pCodUsuario in the next approver slot of the row for pCodPessoa and reports which
	''' slot through pRetorno. For example, if slot 1 is empty, user A goes into slot 1 and the
	''' result is 1. If slot 1 holds A and user B calls, B is written to slot 2, even if slot 2 was
	''' already filled, and the result is 2. If A calls again, nothing is written and the result is
	''' 3.
	''' </summary>
	Public Sub EditaUsuarioAprovacao(ByVal pCodPessoa As Integer, ByVal pCodUsuario As String, ByRef pRetorno As Short)
		Dim RsSql As ADODB.Recordset
		Dim Sql As String
		On Error GoTo Trata_Erro
		
		Sql = "SELECT UsuarioAprovador01 FROM RGL_LOG_APROVACAO" & " WHERE CodPessoa = " & pCodPessoa
		RsSql = mCnx.Execute(Sql)
		If Not RsSql.EOF Then
			' Prefixing "" turns a DBNull into an empty string, and Trim treats a value of only
			' spaces as empty too. Null, blank and spaces therefore all count as a free slot.
			If Trim("" & RsSql.Fields("UsuarioAprovador01").Value) = "" Then
				Sql = "UPDATE RGL_LOG_APROVACAO SET "
				Sql = Sql & "UsuarioAprovador01 = '" & Replace(pCodUsuario, "'", "''") & "'"
				Sql = Sql & " WHERE CodPessoa = " & pCodPessoa
				mCnx.Execute(Sql)
				pRetorno = 1 ''Credencial 1
				mRetorno = 0
			Else
				' The comparison uses the trimmed stored value against the untrimmed argument, as
				' plain string inequality.
				If Trim("" & RsSql.Fields("UsuarioAprovador01").Value) <> pCodUsuario Then
					Sql = "UPDATE RGL_LOG_APROVACAO SET "
					Sql = Sql & "UsuarioAprovador02 = '" & Replace(pCodUsuario, "'", "''") & "'"
					Sql = Sql & " WHERE CodPessoa = " & pCodPessoa
					mCnx.Execute(Sql)
					pRetorno = 2 ''Credencial 2
					mRetorno = 0
				Else
					mRetorno = 3
					pRetorno = 3 ''Passa dos dois
				End If
			End If
		Else
			' With no row for pCodPessoa, mRetorno is 45 and pRetorno keeps the caller's value.
			mRetorno = 45
		End If
		RsSql.Close()
		
		Exit Sub
Trata_Erro: 
		' On error, the failure is reported and mRetorno becomes 2. pRetorno is left as it was on
		' entry.
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: EditaUsuarioAprovacao", 0)
		mRetorno = 2
	End Sub

    ''****************************************
    ''Excluir registro
    ''****************************************
    Public Sub Exclui()
        Dim vSql As String
        vSql = ""

        ' Deletes every row with mCodPessoa and does not require BuscaChave. The flags from an
        ' earlier lookup are not reset, so call BuscaChave again before a following Salva.
        On Error GoTo TrataErro

        vSql = "DELETE FROM RGL_LOG_APROVACAO"
        vSql = vSql & " WHERE "

        vSql = vSql & " CodPessoa = " & CStr(mCodPessoa)

        mCnx.Execute(vSql)

        mRetorno = 0
TrataSaida:
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: Exclui", 0)
        mRetorno = 2
        Resume TrataSaida
    End Sub
	
	'********* LE REGISTRO PROXIMO
	Public Sub LeProximo()
		' Errors are ignored here. At the end of the set, or when no set is open, mRetorno becomes
		' 1. Otherwise sMoveDados loads the new current row and sets 0 or 2.
		On Error Resume Next
		
		If mDset Is Nothing Then
			mRetorno = 1
		Else
			mDset.MoveNext()
			If mDset.EOF Then
				mRetorno = 1
			Else
				Call sMoveDados()
			End If
		End If
	End Sub
	
	''' <summary>
	''' This and the following properties pass values straight through without checks. Salva writes
	''' them, and sMoveDados overwrites them on each load.
	''' </summary>
	Public Property CodCargo() As String
		Get
			CodCargo = mCodCargo
		End Get
		Set(ByVal Value As String)
			mCodCargo = Value
		End Set
	End Property
	Public Property CodClasse() As String
		Get
			CodClasse = mCodClasse
		End Get
		Set(ByVal Value As String)
			mCodClasse = Value
		End Set
	End Property
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mCodEmpresa
		End Get
		Set(ByVal Value As String)
			mCodEmpresa = Value
		End Set
	End Property
	Public Property CodEmpresaCargo() As String
		Get
			CodEmpresaCargo = mCodEmpresaCargo
		End Get
		Set(ByVal Value As String)
			mCodEmpresaCargo = Value
		End Set
	End Property
	Public Property CodGrupo() As String
		Get
			CodGrupo = mCodGrupo
		End Get
		Set(ByVal Value As String)
			mCodGrupo = Value
		End Set
	End Property
	Public Property CodMotivo() As String
		Get
			CodMotivo = mCodMotivo
		End Get
		Set(ByVal Value As String)
			mCodMotivo = Value
		End Set
	End Property
	''' <summary>
	''' Key for BuscaChave, Exclui and Salva. Changing it after BuscaChave does not update the
	''' existence flag that Salva relies on.
	''' </summary>
	Public Property CodPessoa() As Integer
		Get
			CodPessoa = mCodPessoa
		End Get
		Set(ByVal Value As Integer)
			mCodPessoa = Value
		End Set
	End Property
	Public Property CodTabela() As String
		Get
			CodTabela = mCodTabela
		End Get
		Set(ByVal Value As String)
			mCodTabela = Value
		End Set
	End Property
	''' <summary>
	''' Object-typed, so it can hold a date or "". In Salva a blank value becomes NULL on INSERT,
	''' while on UPDATE it is part of the row match.
	''' </summary>
	Public Property DataAlteracao() As Object
		Get
			DataAlteracao = mDataAlteracao
		End Get
		Set(ByVal Value As Object)
			mDataAlteracao = Value
		End Set
	End Property
	''' <summary>
	''' A blank or non-date value is written as NULL by both INSERT and UPDATE.
	''' </summary>
	Public Property DataVigencia() As Object
		Get
			DataVigencia = mDataVigencia
		End Get
		Set(ByVal Value As Object)
			mDataVigencia = Value
		End Set
	End Property
	Public Property Denominacao() As String
		Get
			Denominacao = mDenominacao
		End Get
		Set(ByVal Value As String)
			mDenominacao = Value
		End Set
	End Property
	Public Property NroFilial() As Short
		Get
			NroFilial = mNroFilial
		End Get
		Set(ByVal Value As Short)
			mNroFilial = Value
		End Set
	End Property
	Public Property NroMatricula() As Integer
		Get
			NroMatricula = mNroMatricula
		End Get
		Set(ByVal Value As Integer)
			mNroMatricula = Value
		End Set
	End Property
	Public Property NroNivel() As Short
		Get
			NroNivel = mNroNivel
		End Get
		Set(ByVal Value As Short)
			mNroNivel = Value
		End Set
	End Property
	Public Property NroRegistro() As Integer
		Get
			NroRegistro = mNroRegistro
		End Get
		Set(ByVal Value As Integer)
			mNroRegistro = Value
		End Set
	End Property
	Public Property ValorSalario() As Double
		Get
			ValorSalario = mValorSalario
		End Get
		Set(ByVal Value As Double)
			mValorSalario = Value
		End Set
	End Property
	Public Property VariacaoPercentual() As Double
		Get
			VariacaoPercentual = mVariacaoPercentual
		End Get
		Set(ByVal Value As Double)
			mVariacaoPercentual = Value
		End Set
	End Property
	''' <summary>
	''' Approver slot 1. MontaSet treats null and '' alike as an empty slot.
	''' </summary>
	Public Property UsuarioAprovador01() As String
		Get
			UsuarioAprovador01 = mUsuarioAprovador01
		End Get
		Set(ByVal Value As String)
			mUsuarioAprovador01 = Value
		End Set
	End Property
	Public Property UsuarioAprovador02() As String
		Get
			UsuarioAprovador02 = mUsuarioAprovador02
		End Get
		Set(ByVal Value As String)
			mUsuarioAprovador02 = Value
		End Set
	End Property
	Public Property UsuarioAprovador03() As String
		Get
			UsuarioAprovador03 = mUsuarioAprovador03
		End Get
		Set(ByVal Value As String)
			mUsuarioAprovador03 = Value
		End Set
	End Property
	Public Property LogPessoal0() As String
		Get
			LogPessoal0 = mLogPessoal0
		End Get
		Set(ByVal Value As String)
			mLogPessoal0 = Value
		End Set
	End Property
	Public Property LogPessoal1() As String
		Get
			LogPessoal1 = mLogPessoal1
		End Get
		Set(ByVal Value As String)
			mLogPessoal1 = Value
		End Set
	End Property
	Public Property LogPessoal2() As String
		Get
			LogPessoal2 = mLogPessoal2
		End Get
		Set(ByVal Value As String)
			mLogPessoal2 = Value
		End Set
	End Property
	Public Property LogPessoal3() As String
		Get
			LogPessoal3 = mLogPessoal3
		End Get
		Set(ByVal Value As String)
			mLogPessoal3 = Value
		End Set
	End Property
	Public Property AvalDesemp0() As String
		Get
			AvalDesemp0 = mAvalDesemp0
		End Get
		Set(ByVal Value As String)
			mAvalDesemp0 = Value
		End Set
	End Property
	Public Property AvalDesemp1() As String
		Get
			AvalDesemp1 = mAvalDesemp1
		End Get
		Set(ByVal Value As String)
			mAvalDesemp1 = Value
		End Set
	End Property
	Public Property AvalDesemp2() As String
		Get
			AvalDesemp2 = mAvalDesemp2
		End Get
		Set(ByVal Value As String)
			mAvalDesemp2 = Value
		End Set
	End Property
	Public Property AvalDesemp3() As String
		Get
			AvalDesemp3 = mAvalDesemp3
		End Get
		Set(ByVal Value As String)
			mAvalDesemp3 = Value
		End Set
	End Property
	
	
	
	''***************************************************
	''SALVA DADOS DO OBJETO NO BANCO
	''***************************************************
	Public Sub Salva(ByVal pModo As Short)
        ' pModo 1 asks for an insert, and any other value for an update. The choice is checked
        ' against BuscaChave's result: no row with pModo 1 inserts, and a row with another mode
        ' updates. No row with another mode gives 45 and a row with pModo 1 gives 15, both without
        ' writing.
        Dim vSql As String
        Dim vModo As Short
        vSql = ""
        On Error GoTo TrataErro

        ' Without a prior successful BuscaChave there is no basis for choosing INSERT or UPDATE,
        ' so the save stops with 2.
        If mvarBuscaChave = False Then
            Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mRetorno = 2
            Exit Sub
        End If

        Select Case mvarChaveExiste
            Case False
                Select Case pModo
                    Case 1
                        vModo = 1
                    Case Else
                        mRetorno = 45
                        Exit Sub
                End Select
            Case Else
                Select Case pModo
                    Case 1
                        mRetorno = 15
                        Exit Sub
                    Case Else
                        vModo = 0
                End Select
        End Select
        If vModo = 1 Then
            ' The column list here and the value list built below must keep the same order and
            ' count, 28 columns. Adding a column means extending both.
            vSql = "INSERT INTO RGL_LOG_APROVACAO("
            vSql = vSql & "CodPessoa,"
            vSql = vSql & "DataAlteracao,"
            vSql = vSql & "CodMotivo,"
            vSql = vSql & "CodEmpresaCargo,"
            vSql = vSql & "CodCargo,"
            vSql = vSql & "Denominacao,"
            vSql = vSql & "ValorSalario,"
            vSql = vSql & "VariacaoPercentual,"
            vSql = vSql & "CodGrupo,"
            vSql = vSql & "CodClasse,"
            vSql = vSql & "CodTabela,"
            vSql = vSql & "DataVigencia,"
            vSql = vSql & "NroNivel,"
            vSql = vSql & "CodEmpresa,"
            vSql = vSql & "NroFilial,"
            vSql = vSql & "NroRegistro,"
            vSql = vSql & "NroMatricula"
            vSql = vSql & ",UsuarioAprovador01"
            vSql = vSql & ",UsuarioAprovador02"
            vSql = vSql & ",UsuarioAprovador03"
            vSql = vSql & ",LogPessoal0"
            vSql = vSql & ",LogPessoal1"
            vSql = vSql & ",LogPessoal2"
            vSql = vSql & ",LogPessoal3"
            vSql = vSql & ",AvalDesemp0"
            vSql = vSql & ",AvalDesemp1"
            vSql = vSql & ",AvalDesemp2"
            vSql = vSql & ",AvalDesemp3"
            vSql = vSql & ")"
            vSql = vSql & " VALUES ("

            vSql = vSql & CStr(mCodPessoa) & ","

            ' A DataAlteracao that trims to "" goes in as NULL. Any other value is formatted for
            ' the database class in mTipoBanco.
            If Trim(mDataAlteracao) = "" Then
                vSql = vSql & "NULL,"
            Else
                vSql = vSql & CR77Lib.oLib.CR_FormatDataEdit(mDataAlteracao, mTipoBanco, "") & ","
            End If

            vSql = vSql & "'" & Replace(mCodMotivo, "'", "''") & "',"
            vSql = vSql & "'" & Replace(mCodEmpresaCargo, "'", "''") & "',"
            vSql = vSql & "'" & Replace(mCodCargo, "'", "''") & "',"
            ' Denominacao goes through CR_fCheckTexto rather than quote doubling before being
            ' placed between quotes.
            vSql = vSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "',"
            ' Numeric values pass through CR_DesformatVlr and are written unquoted.
            vSql = vSql & CR77Lib.oLib.CR_DesformatVlr(mValorSalario) & ","
            vSql = vSql & CR77Lib.oLib.CR_DesformatVlr(mVariacaoPercentual) & ","
            vSql = vSql & "'" & Replace(mCodGrupo, "'", "''") & "',"
            vSql = vSql & "'" & Replace(mCodClasse, "'", "''") & "',"
            vSql = vSql & "'" & Replace(mCodTabela, "'", "''") & "',"

            If Trim(mDataVigencia) = "" Then
                vSql = vSql & "NULL,"
            Else
                vSql = vSql & CR77Lib.oLib.CR_FormatDataEdit(mDataVigencia, mTipoBanco, "") & ","
            End If

            ' Short and Integer fields are concatenated directly as unquoted numbers.
            vSql = vSql & mNroNivel & ","
            vSql = vSql & "'" & Replace(mCodEmpresa, "'", "''") & "',"
            vSql = vSql & mNroFilial & ","
            vSql = vSql & mNroRegistro & ","
            ' No trailing comma here because each of the following approver and log values starts
            ' with its own leading comma.
            vSql = vSql & mNroMatricula & ""

            vSql = vSql & ",'" & Replace(mUsuarioAprovador01, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mUsuarioAprovador02, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mUsuarioAprovador03, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mLogPessoal0, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mLogPessoal1, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mLogPessoal2, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mLogPessoal3, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mAvalDesemp0, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mAvalDesemp1, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mAvalDesemp2, "'", "''") & "'"
            vSql = vSql & ",'" & Replace(mAvalDesemp3, "'", "''") & "'"

            vSql = vSql & ")"

        Else
            ' CodPessoa, DataAlteracao and CodMotivo are not changed because they identify the row
            ' in the WHERE clause. If they differ from the stored values, no row is updated and
            ' mRetorno is still 0.
            vSql = "UPDATE RGL_LOG_APROVACAO SET "

            vSql = vSql & "CodEmpresaCargo ='" & Replace(mCodEmpresaCargo, "'", "''") & "',"
            vSql = vSql & "CodCargo ='" & Replace(mCodCargo, "'", "''") & "',"
            vSql = vSql & "Denominacao ='" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "',"
            vSql = vSql & "ValorSalario = " & CR77Lib.oLib.CR_DesformatVlr(mValorSalario) & ","
            vSql = vSql & "VariacaoPercentual = " & CR77Lib.oLib.CR_DesformatVlr(mVariacaoPercentual) & ","
            vSql = vSql & "CodGrupo ='" & Replace(mCodGrupo, "'", "''") & "',"
            vSql = vSql & "CodClasse ='" & Replace(mCodClasse, "'", "''") & "',"
            vSql = vSql & "CodTabela ='" & Replace(mCodTabela, "'", "''") & "',"

            ' DBNull or any value that IsDate6 rejects is written as NULL. After a load of a null
            ' date, mDataVigencia is "", which is not a date, so NULL is written back.
            If mDataVigencia Is System.DBNull.Value Then
                vSql = vSql & "DataVigencia = NULL,"
            Else
                If VBLibrary.VB6Methods.IsDate6(mDataVigencia) = False Then
                    vSql = vSql & "DataVigencia = NULL,"
                Else
                    vSql = vSql & "DataVigencia = " & CR77Lib.oLib.CR_FormatDataEdit(mDataVigencia, mTipoBanco, "") & ","
                End If
            End If

            vSql = vSql & "NroNivel = " & mNroNivel & ","
            vSql = vSql & "CodEmpresa ='" & Replace(mCodEmpresa, "'", "''") & "',"
            vSql = vSql & "NroFilial = " & mNroFilial & ","
            vSql = vSql & "NroRegistro = " & mNroRegistro & ","
            vSql = vSql & "NroMatricula = " & mNroMatricula

            vSql = vSql & ",UsuarioAprovador01 ='" & Replace(mUsuarioAprovador01, "'", "''") & "'"
            vSql = vSql & ",UsuarioAprovador02 ='" & Replace(mUsuarioAprovador02, "'", "''") & "'"
            vSql = vSql & ",UsuarioAprovador03 ='" & Replace(mUsuarioAprovador03, "'", "''") & "'"
            vSql = vSql & ",LogPessoal0 ='" & Replace(mLogPessoal0, "'", "''") & "'"
            vSql = vSql & ",LogPessoal1 ='" & Replace(mLogPessoal1, "'", "''") & "'"
            vSql = vSql & ",LogPessoal2 ='" & Replace(mLogPessoal2, "'", "''") & "'"
            vSql = vSql & ",LogPessoal3 ='" & Replace(mLogPessoal3, "'", "''") & "'"
            vSql = vSql & ",AvalDesemp0 ='" & Replace(mAvalDesemp0, "'", "''") & "'"
            vSql = vSql & ",AvalDesemp1 ='" & Replace(mAvalDesemp1, "'", "''") & "'"
            vSql = vSql & ",AvalDesemp2 ='" & Replace(mAvalDesemp2, "'", "''") & "'"
            vSql = vSql & ",AvalDesemp3 ='" & Replace(mAvalDesemp3, "'", "''") & "'"
            vSql = vSql & " WHERE "
            vSql = vSql & " CodPessoa = " & CStr(mCodPessoa)
            ' The WHERE clause formats the date with CR_FormatData, unlike the SET values, which
            ' use CR_FormatDataEdit.
            vSql = vSql & " AND DataAlteracao = " & CR77Lib.oLib.CR_FormatData(mDataAlteracao, mTipoBanco)
            vSql = vSql & " AND CodMotivo ='" & Replace(mCodMotivo, "'", "''") & "'"

        End If

        mCnx.Execute(vSql)

        mRetorno = 0
TrataSaida:
        Exit Sub
TrataErro:
        ' When the error helper returns 4, Resume re-executes the statement that failed. Any other
        ' answer ends the save with mRetorno 2.
        If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: Salva", 0) = 4 Then
            Resume
        End If
        mRetorno = 2
        Resume TrataSaida
    End Sub
	
	''' <summary>
	''' Opens the login company's rows at one approval stage. sTipAprov 1 selects rows with slot 1
	''' empty. 2 selects rows with slot 1 filled and slot 2 empty. 3 selects rows with slots 1 and 2
	''' filled and slot 3 empty. Any other value keeps only the company filter.
	''' </summary>
	Public Sub MontaSet(ByVal sTipAprov As Short)
		Dim vSql As String
		
		On Error GoTo Tratar_erro

		vSql = ""
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		If mTipoBanco = - 1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		' An open set from an earlier call is closed before being replaced, so the object never
		' holds two cursors.
		If Not mDset Is Nothing AndAlso mDset.State = ADODB.ObjectStateEnum.adStateOpen Then mDset.Close()
		mDset = Nothing
		mDset = New ADODB.Recordset

		vSql = "SELECT * FROM RGL_LOG_APROVACAO"

		vSql = vSql & " WHERE"
		
		' The company comes from the login session, not from mCodEmpresa, so CodEmpresa set on
		' this object has no effect on the query.
		vSql = vSql & " CodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
		
		If sTipAprov = 1 Then
			vSql = vSql & " AND (UsuarioAprovador01 is null"
			vSql = vSql & " OR UsuarioAprovador01 = '')"
		ElseIf sTipAprov = 2 Then 
			vSql = vSql & " AND (UsuarioAprovador01 is not null"
			vSql = vSql & " AND UsuarioAprovador01 <> '')"
			vSql = vSql & " AND (UsuarioAprovador02 is null"
			vSql = vSql & " OR UsuarioAprovador02 = '')"
		ElseIf sTipAprov = 3 Then 
			vSql = vSql & " AND (UsuarioAprovador01 is not null"
			vSql = vSql & " AND UsuarioAprovador01 <> '')"
			vSql = vSql & " AND (UsuarioAprovador02 is not null"
			vSql = vSql & " AND UsuarioAprovador02 <> '')"
			vSql = vSql & " AND (UsuarioAprovador03 is null"
			vSql = vSql & " OR UsuarioAprovador03 = '')"
		End If
		' The Execute result replaces the recordset created just above. The first row is loaded at
		' once, mRetorno becomes 1 for an empty result, and later rows come from LeProximo.
		mDset = mCnx.Execute(vSql)
		If mDset.EOF Then
			mRetorno = 1
		Else
			Call sMoveDados()
		End If
TrataSaida: 
		Exit Sub
Tratar_erro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: MontaSet", 0)
		mRetorno = 2
		Resume TrataSaida
	End Sub
	
	'***********************************************
	' Passa dados para os Fields do Objeto
	'***********************************************
	Private Sub sMoveDados()
		' Copies the current row of mDset into the fields. Nulls become 0 for numbers and "" for
		' text and dates, so a load followed by Salva writes NULL dates back as NULL. Any field
		' error yields mRetorno 2.
		On Error GoTo TrataErro
		
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		If IsDBNull(mDset.Fields("CodPessoa").Value) Then
			mCodPessoa = 0
		Else
			mCodPessoa = mDset.Fields("CodPessoa").Value
		End If
		
		If IsDBNull(mDset.Fields("DataAlteracao").Value) Then
			mDataAlteracao = ""
		Else
			mDataAlteracao = mDset.Fields("DataAlteracao").Value
		End If
		
		If IsDBNull(mDset.Fields("CodMotivo").Value) Then
			mCodMotivo = ""
		Else
			mCodMotivo = mDset.Fields("CodMotivo").Value
		End If
		
		If IsDBNull(mDset.Fields("CodEmpresaCargo").Value) Then
			mCodEmpresaCargo = ""
		Else
			mCodEmpresaCargo = mDset.Fields("CodEmpresaCargo").Value
		End If
		
		If IsDBNull(mDset.Fields("CodCargo").Value) Then
			mCodCargo = ""
		Else
			mCodCargo = mDset.Fields("CodCargo").Value
		End If
		
		If IsDBNull(mDset.Fields("Denominacao").Value) Then
			mDenominacao = ""
		Else
			mDenominacao = mDset.Fields("Denominacao").Value
		End If
		
		If IsDBNull(mDset.Fields("ValorSalario").Value) Then
			mValorSalario = 0
		Else
			' Money and percentage columns pass through CR_fFormataValor before being stored as
			' Double.
			mValorSalario = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorSalario").Value)
		End If
		
		If IsDBNull(mDset.Fields("VariacaoPercentual").Value) Then
			mVariacaoPercentual = 0
		Else
			mVariacaoPercentual = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("VariacaoPercentual").Value)
		End If
		
		If IsDBNull(mDset.Fields("CodGrupo").Value) Then
			mCodGrupo = ""
		Else
			mCodGrupo = mDset.Fields("CodGrupo").Value
		End If
		
		If IsDBNull(mDset.Fields("CodClasse").Value) Then
			mCodClasse = ""
		Else
			mCodClasse = mDset.Fields("CodClasse").Value
		End If
		
		If IsDBNull(mDset.Fields("CodTabela").Value) Then
			mCodTabela = ""
		Else
			mCodTabela = mDset.Fields("CodTabela").Value
		End If
		
		If IsDBNull(mDset.Fields("DataVigencia").Value) Then
			mDataVigencia = ""
		Else
			mDataVigencia = mDset.Fields("DataVigencia").Value
		End If
		
		If IsDBNull(mDset.Fields("NroNivel").Value) Then
			mNroNivel = 0
		Else
			mNroNivel = mDset.Fields("NroNivel").Value
		End If
		
		If IsDBNull(mDset.Fields("CodEmpresa").Value) Then
			mCodEmpresa = ""
		Else
			mCodEmpresa = mDset.Fields("CodEmpresa").Value
		End If
		
		If IsDBNull(mDset.Fields("NroFilial").Value) Then
			mNroFilial = 0
		Else
			mNroFilial = mDset.Fields("NroFilial").Value
		End If
		
		If IsDBNull(mDset.Fields("NroRegistro").Value) Then
			mNroRegistro = 0
		Else
			mNroRegistro = mDset.Fields("NroRegistro").Value
		End If
		
		If IsDBNull(mDset.Fields("NroMatricula").Value) Then
			mNroMatricula = 0
		Else
			mNroMatricula = mDset.Fields("NroMatricula").Value
		End If
		
		' Concatenating with "" turns DBNull into an empty string without the IsDBNull checks used
		' above.
		mUsuarioAprovador01 = "" & mDset.Fields("UsuarioAprovador01").Value
		mUsuarioAprovador02 = "" & mDset.Fields("UsuarioAprovador02").Value
		mUsuarioAprovador03 = "" & mDset.Fields("UsuarioAprovador03").Value
		mLogPessoal0 = "" & mDset.Fields("LogPessoal0").Value
		mLogPessoal1 = "" & mDset.Fields("LogPessoal1").Value
		mLogPessoal2 = "" & mDset.Fields("LogPessoal2").Value
		mLogPessoal3 = "" & mDset.Fields("LogPessoal3").Value
		mAvalDesemp0 = "" & mDset.Fields("AvalDesemp0").Value
		mAvalDesemp1 = "" & mDset.Fields("AvalDesemp1").Value
		mAvalDesemp2 = "" & mDset.Fields("AvalDesemp2").Value
		mAvalDesemp3 = "" & mDset.Fields("AvalDesemp3").Value
		' Reached only when every field was copied.
		mRetorno = 0
TrataSaida: 
		Exit Sub
TrataErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: MoveDados", 0)
		mRetorno = 2
		Resume TrataSaida
	End Sub
	
	''' Alteração de proximo Usuario de aprovação
	Public Sub ProximoUsuarioAprovacao(ByVal pCodPessoa As Integer)
		' Fills approver slot 1 of pCodPessoa's row with the literal 'Encaminhado' when it is
		' empty. This moves the row from MontaSet stage 1 to stage 2. If slot 1 is already filled,
		' the method exits without writing and without touching mRetorno.
		Dim RsSql As ADODB.Recordset
		Dim Sql As String
		On Error GoTo Trata_Erro
		
		Sql = "SELECT UsuarioAprovador01 FROM RGL_LOG_APROVACAO" & " WHERE CodPessoa = " & pCodPessoa
		RsSql = mCnx.Execute(Sql)
		If Not RsSql.EOF Then
			If Trim("" & RsSql.Fields("UsuarioAprovador01").Value) = "" Then
				Sql = "UPDATE RGL_LOG_APROVACAO SET "
				Sql = Sql & "UsuarioAprovador01 = 'Encaminhado'"
				Sql = Sql & " WHERE CodPessoa = " & pCodPessoa
				mCnx.Execute(Sql)
				mRetorno = 0
			Else
				Exit Sub
			End If
		Else
			mRetorno = 45
		End If
		
		Exit Sub
Trata_Erro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: EditaUsuarioAprovacao", 0)
		mRetorno = 2
	End Sub
	''' Alteração de proximo Usuario de aprovação
	Public Sub ProximoUsuarioAprovacao2(ByVal pCodPessoa As Integer)
		' Like ProximoUsuarioAprovacao, but writes 'Encaminhado' into slots 1 and 2 together. A
		' row with slot 1 empty then jumps from MontaSet stage 1 to stage 3. Slot 2 is overwritten
		' regardless of its content.
		Dim RsSql As ADODB.Recordset
		Dim Sql As String
		On Error GoTo Trata_Erro
		
		Sql = "SELECT UsuarioAprovador01 FROM RGL_LOG_APROVACAO" & " WHERE CodPessoa = " & pCodPessoa
		RsSql = mCnx.Execute(Sql)
		If Not RsSql.EOF Then
			If Trim("" & RsSql.Fields("UsuarioAprovador01").Value) = "" Then
				Sql = "UPDATE RGL_LOG_APROVACAO SET "
				Sql = Sql & "UsuarioAprovador01 = 'Encaminhado',"
				Sql = Sql & "UsuarioAprovador02 = 'Encaminhado'"
				Sql = Sql & " WHERE CodPessoa = " & pCodPessoa
				mCnx.Execute(Sql)
				mRetorno = 0
			Else
				Exit Sub
			End If
		Else
			mRetorno = 45
		End If
		
		Exit Sub
Trata_Erro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: EditaUsuarioAprovacao", 0)
		mRetorno = 2
    End Sub

#Region " IDisposable Support "
    ''' <summary>
    ''' Releases the recordset reference through Class_Terminate_VB6. The caller's connection stays
    ''' open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is not consulted, so the same cleanup runs whether called from
        ' Dispose or otherwise.
        Class_Terminate_VB6()
    End Sub
#End Region

End Class
