' Maps rows of table RGL_LOG_APROVACAO to member fields and writes them back with SQL text built
' by string concatenation over an ADODB connection supplied through BDConexao. Callers set
' BDConexao and BDClasse first. BuscaChave then checks whether any row exists for CodPessoa and
' records the outcome that Salva needs to choose between INSERT and UPDATE. MontaSet opens a
' recordset, either the whole table or one CodPessoa, and copies its current row into the fields
' through sMoveDados; LeProximo advances it. Each method reports its outcome through mRetorno,
' read via Retorno, and errors are shown through CR77Lib.oErr.CR_ExibeErros rather than raised to
' the caller.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class o76LogAprovSal
    Implements System.IDisposable
	' ---------------------------------------------------------------------
	' Nome: o76Log_Aprov_Sal.cls
	' Data Ultima Atualizacao: 03/03/2007
	' Observacao: Gerado automaticamente 18/07/2001
	' ---------------------------------------------------------------------
	
	' Estrutura armazenada na tabela RGL_LOG_APROVACAO
	
	' Implementa todos os metodos padrao de acesso a dados,modificados em
	' funcao das necessidades especificas para esta tabela
	
	' ---------------------------------------------------------------------
	
	' Atributos principais - utilizados no filtro para a montagem do SET
	
	Private mvarChaveExiste As Boolean
	''' <summary>
	''' Together with mvarChaveExiste, records the last BuscaChave outcome. It is True only after a
	''' lookup ran without error, and Salva refuses to write until it is True.
	''' </summary>
	Private mvarBuscaChave As Boolean
	
	''' <summary>
	''' Connection owned by the caller. Assigning it through BDConexao also switches MontaSet into
	''' whole-table mode.
	''' </summary>
	Private mCnx As Connection
	
	''' <summary>
	''' Recordset opened by MontaSet and walked by LeProximo; sMoveDados copies its current row into
	''' the fields below.
	''' </summary>
	Private mDset As ADODB.Recordset
	''' <summary>
	''' Outcome of the last call, read through Retorno: 0 after success, 2 after an error or a
	''' missing connection. The other values set by specific methods are noted at those methods.
	''' </summary>
	Private mRetorno As Short
	
	''' <summary>
	''' When True, MontaSet selects every row instead of filtering by CodPessoa.
	''' </summary>
	Private mTotalSet As Boolean
	Private mOrdemSet As Short
	
	''' <summary>
	''' Passed to the date formatting helpers. New sets it to -1, which BuscaChave and MontaSet
	''' treat as not configured.
	''' </summary>
	Private mTipoBanco As Short
	
	''' <summary>
	''' CodPessoa alone drives BuscaChave, Exclui and the filtered MontaSet, while the UPDATE in
	''' Salva matches on CodPessoa, DataAlteracao and CodMotivo together.
	''' </summary>
	Private mCodPessoa As Integer
	''' <summary>
	''' Held as Object so it can carry either a date read from the row or an empty string for a NULL
	''' column; Salva turns an empty value into SQL NULL on insert.
	''' </summary>
	Private mDataAlteracao As Object
	Private mCodMotivo As String
	
	' Demais atributos da tabela....
	Private mCodEmpresaCargo As String
	Private mCodCargo As String
	Private mDenominacao As String
	''' <summary>
	''' Loaded through CR_fFormataValor and written back through CR_DesformatVlr of its string form,
	''' so no quotes surround it in the SQL.
	''' </summary>
	Private mValorSalario As Double
	Private mVariacaoPercentual As Double
	Private mCodGrupo As String
	Private mCodClasse As String
	Private mCodTabela As String
	''' <summary>
	''' Same empty-string-for-NULL convention as DataAlteracao; on UPDATE any value that IsDate6
	''' rejects is written as NULL.
	''' </summary>
	Private mDataVigencia As Object
	Private mNroNivel As Short
	Private mCodEmpresa As String
	Private mNroFilial As Short
	Private mNroRegistro As Integer
	Private mNroMatricula As Integer
	''' <summary>
	''' UsuarioAprovador03 and the LogPessoal and AvalDesemp fields below are read and written only
	''' when CR77LibLogin.HSIS.CustomID matches the literal tested in Salva and sMoveDados;
	''' otherwise they keep whatever was last assigned.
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
	''' Read and written only while IdDataAltOriginal is True.
	''' </summary>
	Private mDataAltOriginal As Object
	
	''' <summary>
	''' When True, adds the DataAltOriginal column to INSERT, UPDATE and row loading.
	''' </summary>
	Private mIdDataAltOriginal As Boolean
	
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
	''' <summary>
	''' Must be set before BuscaChave or MontaSet, since the value -1 left by New makes both stop.
	''' </summary>
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property
	Public Property BDConexao() As Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As Connection)
			mCnx = Value
			' Any new connection resets the set to whole-table mode, so a caller that wants the
			' CodPessoa filter has to set TotalSet to 0 after assigning the connection.
			mTotalSet = True
		End Set
	End Property
	''' <summary>
	''' Looks for any RGL_LOG_APROVACAO row with the current CodPessoa and returns whether one
	''' exists, storing that in mvarChaveExiste for Salva. Only the CodPessoa column is checked, so
	''' DataAlteracao and CodMotivo play no part here.
	''' </summary>
	Public Function BuscaChave() As Boolean
		' ----------------------------------------
		' Data Ultima Atualizacao: 26/01/2003
		' ----------------------------------------
		
		On Error GoTo L1
		
		Dim iCab As String
		Dim Rset As Recordset
		
		
		iCab = ""
		
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
			mRetorno = 2
			Exit Function
		End If
		
		' This branch leaves mRetorno and mvarBuscaChave untouched and returns False by default,
		' so a previous successful lookup still lets Salva proceed.
		If mTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
			Exit Function
		End If
		
		iCab = "SELECT * FROM RGL_LOG_APROVACAO"
		
		iCab = iCab & " WHERE "
		iCab = iCab & " CodPessoa = " & mCodPessoa
		
		
		' Only EOF of the executed recordset is inspected; the recordset itself is not kept.
		If mCnx.Execute(iCab, , 0).EOF Then
			mvarChaveExiste = False
			BuscaChave = False
		Else
			mvarChaveExiste = True
			BuscaChave = True
		End If
		
		mvarBuscaChave = True
		
L0: 
		
		Exit Function
		
L1: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
		
		' A failed lookup clears mvarBuscaChave so Salva refuses to write until BuscaChave
		' succeeds again.
		mvarBuscaChave = False
		BuscaChave = False
		
		Resume L0
	End Function

	Private Sub Class_Initialize_VB6()
		' -----------------------------------------------------------
		' DATA DA CRIACAO: 03/10/2000
		' -----------------------------------------------------------
	End Sub
	
	''' <summary>
	''' Drops the reference to the recordset opened by MontaSet; runs from Dispose.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		' -----------------------------------------------------------
		' DATA DA CRIACAO: 03/10/2000
		' -----------------------------------------------------------
		
		On Error Resume Next
		
		mDset = Nothing
	End Sub
	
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
	Public Property DataAlteracao() As Object
		Get
			DataAlteracao = mDataAlteracao
		End Get
		Set(ByVal Value As Object)
			mDataAlteracao = Value
		End Set
	End Property
	Public Property DataAltOriginal() As Object
		Get
			DataAltOriginal = mDataAltOriginal
		End Get
		Set(ByVal Value As Object)
			mDataAltOriginal = Value
		End Set
	End Property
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
	
	''' <summary>
	''' Records pCodUsuario as an approver on the rows of pCodPessoa. It fills UsuarioAprovador01
	''' when that column is blank, writes UsuarioAprovador02 when the user differs from the first
	''' approver, and writes nothing when it is the same user, with pRetorno 1, 2 or 3 for these
	''' cases. When no row exists, mRetorno is 45. Works directly on the table and does not touch
	''' the loaded fields.
	''' </summary>
	Public Sub EditaUsuarioAprovacao(ByVal pCodPessoa As Integer, ByVal pCodUsuario As String, ByRef pRetorno As Short)
		' Esta funcao vai editar usuario de aprovacao no log de aprovacao
		' ------------------------------------------------------------------
		' Data da ultima atualizacao: 07/01/2002
		' ------------------------------------------------------------------
		On Error GoTo L0
		
		Dim Rst As Recordset
		Dim iCab As String
		
		' Only the first returned row is inspected, but both UPDATEs below match every row of that
		' CodPessoa.
		iCab = "SELECT UsuarioAprovador01 FROM RGL_LOG_APROVACAO WHERE CodPessoa = " & pCodPessoa
		Rst = mCnx.Execute(iCab, , 0)
		If Not Rst.EOF Then
			If Trim(CStr("" & Rst.Fields("UsuarioAprovador01").Value)) = "" Then
				Rst.Close()
				iCab = "UPDATE RGL_LOG_APROVACAO SET "
				iCab = iCab & "UsuarioAprovador01 = '" & fSql(pCodUsuario) & "'"
				iCab = iCab & " WHERE CodPessoa = " & pCodPessoa
				mCnx.Execute(iCab)
				pRetorno = 1
				mRetorno = 0
				Exit Sub
			ElseIf Trim(CStr("" & Rst.Fields("UsuarioAprovador01").Value)) <> pCodUsuario Then 
				Rst.Close()
				iCab = "UPDATE RGL_LOG_APROVACAO SET "
				iCab = iCab & "UsuarioAprovador02 = '" & fSql(pCodUsuario) & "'"
				iCab = iCab & " WHERE CodPessoa = " & pCodPessoa
				mCnx.Execute(iCab)
				pRetorno = 2
				mRetorno = 0
				Exit Sub
			Else
				Rst.Close()
				mRetorno = 3
				pRetorno = 3
				Exit Sub
			End If
		Else
			Rst.Close()
			' pRetorno is not assigned on this path and keeps the caller's value.
			mRetorno = 45
			Exit Sub
		End If
		Exit Sub
		
L0: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: EditaUsuarioAprovacao", 0)
		' Closes the recordset only if it is still open, since the error may come after one of the
		' Close calls above.
		If Not Rst Is Nothing AndAlso Rst.State = ADODB.ObjectStateEnum.adStateOpen Then Rst.Close()
		mRetorno = 2
		
	End Sub
	
	''' <summary>
	''' Deletes every row with the current CodPessoa. mvarChaveExiste is not reset, so BuscaChave
	''' has to run again before a later Salva reflects the deletion.
	''' </summary>
	Public Sub Exclui()
		' Esta funcao vai excluir manualmente um registro de um log
		' especifico
		' ----------------------------------------------------------
		' Data da ultima atualizacao: 07/01/2002
		' ----------------------------------------------------------
		Dim iCmd As String
		
		iCmd = ""
		
		On Error GoTo L0
		
		iCmd = "DELETE FROM RGL_LOG_APROVACAO"
		
		iCmd = iCmd & " WHERE "
		iCmd = iCmd & " CodPessoa = " & mCodPessoa
		
		mCnx.Execute(iCmd)
		
		mRetorno = 0
		Exit Sub
		
L0: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mRetorno = 2
		
	End Sub
	
	''' <summary>
	''' Advances the set opened by MontaSet and loads the next row; mRetorno 1 means there is no set
	''' or the end was reached. With On Error Resume Next, an error from MoveNext or the EOF test
	''' falls through to the next line.
	''' </summary>
	Public Sub LeProximo()
		' Le o proximo registro dentro do SET
		' ------------------------------------------
		
		On Error Resume Next
		
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		mDset.MoveNext()
		
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		' sMoveDados sets mRetorno to 0 when the row is loaded.
		Call sMoveDados()
		
	End Sub
	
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
	Public WriteOnly Property IdDataAltOriginal() As Boolean
		Set(ByVal Value As Boolean)
			mIdDataAltOriginal = Value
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
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mRetorno
		End Get
	End Property
	''' <summary>
	''' Writes the current fields as one row: pModo 1 inserts and any other value updates, and the
	''' choice must agree with the last BuscaChave result. For example, pModo 1 when BuscaChave
	''' found a row gives mRetorno 15 with no write, and pModo 0 when it found none gives 45.
	''' Without a successful BuscaChave first, the call stops with mRetorno 2.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		' Funcao responsavel por gravar os dados no banco de dados
		' -----------------------------------------------------------------
		' Data da ultima atualizacao: 07/01/2002
		' -----------------------------------------------------------------
		
		On Error GoTo L3
		
		Dim iModo As Short
		Dim Cmd As String
		Dim X As Integer
		
		Cmd = ""
		
		If Not mvarBuscaChave Then
			Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		If Not mvarChaveExiste Then
			If pModo = 1 Then
				iModo = 1
			Else
				mRetorno = 45
				Exit Sub
			End If
		Else
			If pModo = 1 Then
				mRetorno = 15
				Exit Sub
			Else
				iModo = 0
			End If
		End If
		
' Retry point: the error handler resumes here when CR_ExibeErros returns 4, rebuilding the same
' command from the fields and executing it again.
L1: 
		
		If iModo = 1 Then
			Cmd = "INSERT INTO RGL_LOG_APROVACAO("
			Cmd = Cmd & "CodPessoa,"
			Cmd = Cmd & "DataAlteracao,"
			Cmd = Cmd & "CodMotivo,"
			Cmd = Cmd & "CodEmpresaCargo,"
			Cmd = Cmd & "CodCargo,"
			Cmd = Cmd & "Denominacao,"
			Cmd = Cmd & "ValorSalario,"
			Cmd = Cmd & "VariacaoPercentual,"
			Cmd = Cmd & "CodGrupo,"
			Cmd = Cmd & "CodClasse,"
			Cmd = Cmd & "CodTabela,"
			Cmd = Cmd & "DataVigencia,"
			Cmd = Cmd & "NroNivel,"
			Cmd = Cmd & "CodEmpresa,"
			Cmd = Cmd & "NroFilial,"
			Cmd = Cmd & "NroRegistro,"
			Cmd = Cmd & "NroMatricula"
            Cmd = Cmd & ",UsuarioAprovador01"
            Cmd = Cmd & ",UsuarioAprovador02"
            ' The optional columns here must stay in the same order and under the same conditions
            ' as the VALUES list below, or columns and values misalign.
            If CR77LibLogin.HSIS.CustomID = "CST0021" Then
                Cmd = Cmd & ",UsuarioAprovador03"
                Cmd = Cmd & ",LogPessoal0"
                Cmd = Cmd & ",LogPessoal1"
                Cmd = Cmd & ",LogPessoal2"
                Cmd = Cmd & ",LogPessoal3"
                Cmd = Cmd & ",AvalDesemp0"
                Cmd = Cmd & ",AvalDesemp1"
                Cmd = Cmd & ",AvalDesemp2"
                Cmd = Cmd & ",AvalDesemp3"
            End If
            If mIdDataAltOriginal = True Then
                Cmd = Cmd & ",DataAltOriginal"
            End If
            Cmd = Cmd & ")"
            Cmd = Cmd & " VALUES ("
			Cmd = Cmd & mCodPessoa & ","
			' An empty DataAlteracao, as sMoveDados stores for NULL, is inserted as NULL; any
			' other text goes through CR_FormatDataEdit for the configured database type.
			If Trim(CStr(mDataAlteracao)) = "" Then
                Cmd = Cmd & "NULL,"
            Else
                Cmd = Cmd & CR77Lib.oLib.CR_FormatDataEdit(CStr(mDataAlteracao), mTipoBanco, "") & ","
			End If
            Cmd = Cmd & "'" & fSql(mCodMotivo) & "',"
            Cmd = Cmd & "'" & fSql(mCodEmpresaCargo) & "',"
            Cmd = Cmd & "'" & fSql(mCodCargo) & "',"
            Cmd = Cmd & "'" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "',"
            ' Numbers are written unquoted, after CR_DesformatVlr of their string form.
            Cmd = Cmd & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorSalario)) & ","
            Cmd = Cmd & CR77Lib.oLib.CR_DesformatVlr(CStr(mVariacaoPercentual)) & ","
			Cmd = Cmd & "'" & fSql(mCodGrupo) & "',"
			Cmd = Cmd & "'" & fSql(mCodClasse) & "',"
			Cmd = Cmd & "'" & fSql(mCodTabela) & "',"
            If Trim(CStr(mDataVigencia)) = "" Then
                Cmd = Cmd & "NULL,"
            Else
                Cmd = Cmd & CR77Lib.oLib.CR_FormatDataEdit(CStr(mDataVigencia), mTipoBanco, "") & ","
            End If
            ' Short and Integer members are concatenated directly, so a value never assigned is
            ' written as 0.
            Cmd = Cmd & mNroNivel & ","
            Cmd = Cmd & "'" & fSql(mCodEmpresa) & "',"
            Cmd = Cmd & mNroFilial & ","
            Cmd = Cmd & mNroRegistro & ","
            Cmd = Cmd & mNroMatricula
            Cmd = Cmd & ",'" & fSql(mUsuarioAprovador01) & "'"
            Cmd = Cmd & ",'" & fSql(mUsuarioAprovador02) & "'"
            If CR77LibLogin.HSIS.CustomID = "CST0021" Then
                Cmd = Cmd & ",'" & fSql(mUsuarioAprovador03) & "'"
                Cmd = Cmd & ",'" & fSql(mLogPessoal0) & "'"
                Cmd = Cmd & ",'" & fSql(mLogPessoal1) & "'"
                Cmd = Cmd & ",'" & fSql(mLogPessoal2) & "'"
                Cmd = Cmd & ",'" & fSql(mLogPessoal3) & "'"
                Cmd = Cmd & ",'" & fSql(mAvalDesemp0) & "'"
                Cmd = Cmd & ",'" & fSql(mAvalDesemp1) & "'"
                Cmd = Cmd & ",'" & fSql(mAvalDesemp2) & "'"
                Cmd = Cmd & ",'" & fSql(mAvalDesemp3) & "'"
            End If
            ' DataAltOriginal comes last in both lists, matching its place in the column list
            ' above.
            If mIdDataAltOriginal = True Then
                If Trim(CStr(mDataAltOriginal)) = "" Then
                    Cmd = Cmd & ",NULL"
                Else
                    Cmd = Cmd & "," & CR77Lib.oLib.CR_FormatDataEdit(CStr(mDataAltOriginal), mTipoBanco, "")
                End If
            End If
            Cmd = Cmd & ")"
        Else
			' CodPessoa, DataAlteracao and CodMotivo are absent from the SET list because they
			' select the row in the WHERE clause. Changing any of them in the fields makes the
			' UPDATE match a different row or none, and mRetorno is still 0 since no affected-row
			' count is checked.
			Cmd = "UPDATE RGL_LOG_APROVACAO SET "
            Cmd = Cmd & "CodEmpresaCargo ='" & fSql(mCodEmpresaCargo) & "',"
            Cmd = Cmd & "CodCargo ='" & fSql(mCodCargo) & "',"
            Cmd = Cmd & "Denominacao ='" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "',"
			Cmd = Cmd & "ValorSalario = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorSalario)) & ","
			Cmd = Cmd & "VariacaoPercentual = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mVariacaoPercentual)) & ","
			Cmd = Cmd & "CodGrupo ='" & fSql(mCodGrupo) & "',"
			Cmd = Cmd & "CodClasse ='" & fSql(mCodClasse) & "',"
			Cmd = Cmd & "CodTabela ='" & fSql(mCodTabela) & "',"
			' Unlike the INSERT branch, the UPDATE tests with IsDate6, so any non-date text, not
			' only an empty one, becomes NULL.
			If Not VBLibrary.VB6Methods.IsDate6(mDataVigencia) Then
				Cmd = Cmd & "DataVigencia = NULL,"
			Else
                Cmd = Cmd & "DataVigencia = " & CR77Lib.oLib.CR_FormatDataEdit(CStr(mDataVigencia), mTipoBanco, "") & ","
			End If
			Cmd = Cmd & "NroNivel = " & mNroNivel & ","
			Cmd = Cmd & "CodEmpresa ='" & fSql(mCodEmpresa) & "',"
			Cmd = Cmd & "NroFilial = " & mNroFilial & ","
			Cmd = Cmd & "NroRegistro = " & mNroRegistro & ","
            Cmd = Cmd & "NroMatricula = " & mNroMatricula
            Cmd = Cmd & ",UsuarioAprovador01 ='" & fSql(mUsuarioAprovador01) & "'"
            Cmd = Cmd & ",UsuarioAprovador02 ='" & fSql(mUsuarioAprovador02) & "'"
            If CR77LibLogin.HSIS.CustomID = "CST0021" Then
                Cmd = Cmd & ",UsuarioAprovador03 ='" & fSql(mUsuarioAprovador03) & "'"
                Cmd = Cmd & ",LogPessoal0 ='" & fSql(mLogPessoal0) & "'"
                Cmd = Cmd & ",LogPessoal1 ='" & fSql(mLogPessoal1) & "'"
                Cmd = Cmd & ",LogPessoal2 ='" & fSql(mLogPessoal2) & "'"
                Cmd = Cmd & ",LogPessoal3 ='" & fSql(mLogPessoal3) & "'"
                Cmd = Cmd & ",AvalDesemp0 ='" & fSql(mAvalDesemp0) & "'"
                Cmd = Cmd & ",AvalDesemp1 ='" & fSql(mAvalDesemp1) & "'"
                Cmd = Cmd & ",AvalDesemp2 ='" & fSql(mAvalDesemp2) & "'"
                Cmd = Cmd & ",AvalDesemp3 ='" & fSql(mAvalDesemp3) & "'"
            End If
            If mIdDataAltOriginal = True Then
                If Not VBLibrary.VB6Methods.IsDate6(mDataAltOriginal) Then
                    Cmd = Cmd & ",DataAltOriginal = NULL"
                Else
                    Cmd = Cmd & ", DataAltOriginal = " & CR77Lib.oLib.CR_FormatDataEdit(CStr(mDataAltOriginal), mTipoBanco, "")
                End If
            End If
            Cmd = Cmd & " WHERE "
			Cmd = Cmd & " CodPessoa = " & mCodPessoa
			' The key date in the WHERE clause uses CR_FormatData, while the written dates use
			' CR_FormatDataEdit.
			Cmd = Cmd & " AND DataAlteracao = " & CR77Lib.oLib.CR_FormatData(CStr(mDataAlteracao), mTipoBanco)
			Cmd = Cmd & " AND CodMotivo ='" & fSql(mCodMotivo) & "'"
		End If
		
		mCnx.Execute(Cmd)
		
		mRetorno = 0
		Exit Sub
		
L3: 
		' Only a return of 4 from CR_ExibeErros retries; any other value ends the call with
		' mRetorno 2.
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
			Case 4
				Resume L1
		End Select
		
		mRetorno = 2
		
		Resume L2
		
L2: 
		
	End Sub
	''' <summary>
	''' The Integer is converted to Boolean: 0 makes MontaSet filter by CodPessoa, and any other
	''' value selects the whole table.
	''' </summary>
	Public WriteOnly Property TotalSet() As Integer
		Set(ByVal Value As Integer)
			mTotalSet = (Value)
		End Set
	End Property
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
	''' Opens the recordset that LeProximo walks and loads its first row. It selects every row of
	''' RGL_LOG_APROVACAO when mTotalSet is True and only the rows of CodPessoa otherwise. mRetorno
	''' is 1 when nothing matches and 0 after a row is loaded.
	''' </summary>
	Public Sub MontaSet()
		' Monta o set de Registro de Log de Aprovacao
		' ---------------------------------------------------------------------
		
		
		On Error GoTo L0
		
		Dim iCmd As String
		
		iCmd = ""
		
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		If mTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		' Closes any set from an earlier call before replacing it, so calling MontaSet again
		' restarts from the first row.
		If Not mDset Is Nothing AndAlso mDset.State = ADODB.ObjectStateEnum.adStateOpen Then mDset.Close()
		mDset = Nothing
		mDset = New ADODB.Recordset
		
        ' Monta o comando para montagem do SET
        ' ------------------------------------
		iCmd = "SELECT * FROM RGL_LOG_APROVACAO"
		' No ORDER BY is added, so rows arrive in whatever order the database returns them.
		If Not mTotalSet Then
			iCmd = iCmd & " WHERE"
			iCmd = iCmd & " CodPessoa = " & mCodPessoa
		End If
		mDset = mCnx.Execute(iCmd, , 0)
		
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		Call sMoveDados()
		
		Exit Sub
		
L0: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mRetorno = 2
		
	End Sub
	
	''' <summary>
	''' Copies the current row of mDset into the fields, turning NULL into an empty string for text
	''' and date columns and into 0 for numeric ones, so a later Salva sees the same
	''' empty-means-NULL convention. Called by MontaSet and LeProximo; mRetorno is 1 when there is
	''' no current row.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo L0
		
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
            ' Numeric columns go through CR_fFormataValor before being stored as Double.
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
        mUsuarioAprovador01 = "" & mDset.Fields("UsuarioAprovador01").Value
        mUsuarioAprovador02 = "" & mDset.Fields("UsuarioAprovador02").Value
        ' When the CustomID test fails, these columns are not read at all, and the fields keep
        ' their earlier values from the previous row or assignment.
        If CR77LibLogin.HSIS.CustomID = "CST0021" Then
            mUsuarioAprovador03 = "" & mDset.Fields("UsuarioAprovador03").Value
            ' Like the approver columns, these are read with the "" & prefix, so a NULL is read
            ' as an empty string.
            mLogPessoal0 = "" & mDset.Fields("LogPessoal0").Value
            mLogPessoal1 = "" & mDset.Fields("LogPessoal1").Value
            mLogPessoal2 = "" & mDset.Fields("LogPessoal2").Value
            mLogPessoal3 = "" & mDset.Fields("LogPessoal3").Value
            mAvalDesemp0 = "" & mDset.Fields("AvalDesemp0").Value
            mAvalDesemp1 = "" & mDset.Fields("AvalDesemp1").Value
            mAvalDesemp2 = "" & mDset.Fields("AvalDesemp2").Value
            mAvalDesemp3 = "" & mDset.Fields("AvalDesemp3").Value
        End If

        ' When IdDataAltOriginal is False the field is cleared to an empty string, and Salva with
        ' the flag off leaves the column out anyway.
        If mIdDataAltOriginal = True Then
            If VBLibrary.VB6VariantMethods.IsNull6(mDset.Fields("DataAltOriginal").Value) Then
                mDataAltOriginal = ""
            Else
                mDataAltOriginal = mDset.Fields("DataAltOriginal").Value
            End If
        Else
            mDataAltOriginal = ""
        End If

        mRetorno = 0
		Exit Sub
		
L0: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mRetorno = 2

	End Sub
	
	''' <summary>
	''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
	''' d'agua becomes d''agua.
	''' </summary>
	Private Function fSql(ByVal pValor As String) As String
		fSql = Replace(pValor, "'", "''")
	End Function
	
	''' <summary>
	''' Starts with no connection, no lookup done and mTipoBanco -1, so BDConexao and BDClasse must
	''' be set and BuscaChave called before Salva will write. Text fields start empty; numeric and
	''' date fields keep their default values.
	''' </summary>
	Public Sub New()
		MyBase.New()
		mvarChaveExiste = False
		mvarBuscaChave = False
		mCnx = Nothing
		mDset = Nothing
		mTipoBanco = -1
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
	
	''' <summary>
	''' Releases the recordset reference through Class_Terminate_VB6; the connection in mCnx is not
	''' touched.
	''' </summary>
	Public Sub Dispose() Implements System.IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	''' <summary>
	''' Runs the termination routine whether or not disposing is True.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
