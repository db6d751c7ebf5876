''' <summary>
''' Reads and writes rows of CES_TABREF_NIVEL, each keyed by company, group, table, effective date,
''' class and level number, through an ADO connection assigned via BD. Callers fill the key
''' properties and then either call MontaSet and LeProximo to walk a result set, whose current row
''' sMoveDados copies back into the same fields, or call BuscaChave before Salva to insert or update
''' one row. Every statement is built by concatenating those fields, with text passed through
''' SqlTexto and dates formatted by CR77Lib according to TipoBanco. Outcomes are reported through
''' Retorno: 0 for success, 1 for no row, 2 for an error, and 15 or 45 when the save mode does not
''' match the key lookup. Errors are also shown through CR77Lib.oErr.CR_ExibeErros.
''' </summary>
Friend Class o76TabRefNiveisNv
	Implements IDisposable
	
	''' <summary>
	''' Set by BuscaChave to record whether the exact key exists; Salva uses it to choose between
	''' INSERT and UPDATE.
	''' </summary>
	Private mvarChaveExiste As Boolean = False
	
	''' <summary>
	''' True only after BuscaChave has finished without error; Salva refuses to run while this is
	''' False, so BuscaChave must be called first.
	''' </summary>
	Private mvarBuscaChave As Boolean = False
	
	Private mvarCn As ADODB.Connection = Nothing
	
	''' <summary>
	''' Result set opened by MontaSet and advanced by LeProximo; sMoveDados reads its current row
	''' into the fields below.
	''' </summary>
	Private mvarDset As ADODB.Recordset = Nothing
	
	Private mvarRetorno As Short
	
	''' <summary>
	''' When True, MontaSet returns every class and level for the company, group, table and date;
	''' when False, it returns only the row matching the full key.
	''' </summary>
	Private mvarTotalSet As Boolean
	Private mvarOrdemSet As Short
	''' <summary>
	''' -1 means not assigned yet; MontaSet and BuscaChave stop with an error until TipoBanco sets a
	''' value, which also picks the date format and the ORDER BY dialect.
	''' </summary>
	Private mvarTipoBanco As Short = -1
	
	Private mCodEmpresa As String = ""
	Private mCodGrupo As String = ""
	Private mCodTabela As String = ""
	''' <summary>
	''' Object so it can hold either a date read from the database or "" for a NULL column; every
	''' query passes it through CStr first.
	''' </summary>
	Private mDataVigencia As Object
	Private mCodClasse As String = ""
	Private mNroNivel As Short
	Private mValorNivel As Double
	
	''' <summary>
	''' A value of 1 makes MontaSet sort classes numerically, so "10" comes after "9" rather than
	''' before it as in text order.
	''' </summary>
	Private mvarClasseNumerica As Short
	
	Private mTipoDelta As Short
	Private mValorDelta As Double
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mCodEmpresa
		End Get
		Set(ByVal Value As String)
			mCodEmpresa = Value
		End Set
	End Property
	
	Public Property CodGrupo() As String
		Get
			CodGrupo = mCodGrupo
		End Get
		Set(ByVal Value As String)
			' Uppercased on assignment, as are CodTabela and CodClasse; values loaded by
			' sMoveDados bypass the setters and keep the database casing.
			mCodGrupo = UCase(Value)
		End Set
	End Property
	
	Public Property CodTabela() As String
		Get
			CodTabela = mCodTabela
		End Get
		Set(ByVal Value As String)
			mCodTabela = UCase(Value)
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
	
	Public Property CodClasse() As String
		Get
			CodClasse = mCodClasse
		End Get
		Set(ByVal Value As String)
			mCodClasse = UCase(Value)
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
	
	Public Property TipoDelta() As Short
		Get
			TipoDelta = mTipoDelta
		End Get
		Set(ByVal Value As Short)
			mTipoDelta = Value
		End Set
	End Property
	
	Public Property ValorNivel() As Double
		Get
			ValorNivel = mValorNivel
		End Get
		Set(ByVal Value As Double)
			mValorNivel = Value
		End Set
	End Property
	
	Public Property ValorDelta() As Double
		Get
			ValorDelta = mValorDelta
		End Get
		Set(ByVal Value As Double)
			mValorDelta = Value
		End Set
	End Property
	
	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
			' Assigning a connection also switches MontaSet to full-set mode, so TotalSet must be
			' set to False after BD, not before, to read a single key.
			mvarTotalSet = True
		End Set
	End Property
	
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mvarTotalSet = Value
		End Set
	End Property
	
	Public WriteOnly Property ClasseNumerica() As Short
		Set(ByVal Value As Short)
			mvarClasseNumerica = Value
		End Set
	End Property
	
	Public WriteOnly Property TipoBanco() As Short
		Set(ByVal Value As Short)
			mvarTipoBanco = Value
		End Set
	End Property
	
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mvarOrdemSet = Value
		End Set
	End Property
	
	''' <summary>
	''' Doubles every apostrophe so text stays inside its SQL quotes; for example, D'AGUA becomes
	''' D''AGUA.
	''' </summary>
	Private Function SqlTexto(ByVal Valor As String) As String
		SqlTexto = Replace(Valor, "'", "''")
	End Function
	
	''' <summary>
	''' Counts the levels stored for the current class, table and date. No row or a NULL count
	''' yields 0; an error is displayed and yields -1.
	''' </summary>
	Public Function ContaRegistros() As Short
		Dim Bb As String
		Dim vRs As ADODB.Recordset
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		Bb = "SELECT COUNT(NroNivel) AS C FROM CES_TABREF_NIVEL"
		Bb = Bb & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Bb = Bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Bb = Bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		Bb = Bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		Bb = Bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		vRs = mvarCn.Execute(Bb, , 0)
		If vRs.EOF Then
			ContaRegistros = 0
		Else
			If Not IsDBNull(vRs.Fields("c").Value) Then
				ContaRegistros = vRs.Fields("c").Value
			Else
				ContaRegistros = 0
			End If
		End If
Trata_Sai: 
		vRs = Nothing
		Exit Function
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: ContaRegistros", 0)
		ContaRegistros = -1
		Resume Trata_Sai
	End Function
	
	''' <summary>
	''' Returns the highest NroNivel of the class plus one, so a class with levels 1 to 3 gives 4
	''' and a class with no levels gives 1; an error gives -1.
	''' </summary>
	Public Function ProximoNivel() As Short
		Dim Bb As String
		Dim vRs As ADODB.Recordset
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		Bb = "SELECT MAX(NroNivel) AS MX FROM CES_TABREF_NIVEL"
		Bb = Bb & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Bb = Bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Bb = Bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		Bb = Bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		Bb = Bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		vRs = mvarCn.Execute(Bb, , 0)
		If vRs.EOF Then
			ProximoNivel = 1
		Else
			' Prefixing "0" turns a NULL MAX into "0" and a value such as 3 into "03", which
			' converts to 3 before 1 is added.
			ProximoNivel = (0 & vRs.Fields("Mx").Value) + 1
		End If
Trata_Sai: 
		vRs = Nothing
		Exit Function
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: ProximoNivel", 0)
		ProximoNivel = -1
		Resume Trata_Sai
	End Function
	
	''' <summary>
	''' Counts the class's levels like ContaRegistros, but returns 1 when the query yields no row.
	''' </summary>
	Public Function TotalNivel() As Short
		Dim Bb As String
		Dim vRs As ADODB.Recordset
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		Bb = "SELECT COUNT(NroNivel) AS MX FROM CES_TABREF_NIVEL"
		Bb = Bb & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Bb = Bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Bb = Bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		Bb = Bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		Bb = Bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		vRs = mvarCn.Execute(Bb, , 0)
		If vRs.EOF Then
			TotalNivel = 1
		Else
			' The "0" prefix works as in ProximoNivel: a count of 5 becomes "05" and converts to
			' 5, and NULL becomes 0.
			TotalNivel = 0 & vRs.Fields("Mx").Value
		End If
Trata_Sai: 
		vRs = Nothing
		Exit Function
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: TotalNivel", 0)
		TotalNivel = -1
		Resume Trata_Sai
	End Function
	
	Public Sub MontaSet()
		Dim Bb As String
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		Bb = ""
		' Both checks must pass before any SQL is built, because the date literal depends on
		' TipoBanco.
		If mvarCn Is Nothing Then
			LiRet = CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		If mvarTipoBanco = -1 Then
			LiRet = CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		' Any earlier result set is dropped; the object created here is replaced by the one
		' Execute returns further down.
		mvarDset = Nothing
		mvarDset = New ADODB.Recordset
		
		Bb = "SELECT * FROM CES_TABREF_NIVEL"
		Bb = Bb & " WHERE "
		Bb = Bb & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Bb = Bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Bb = Bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		Bb = Bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		' Single-key mode: class and level are added to the filter, and the order is left to the
		' database.
		If Not mvarTotalSet Then
			Bb = Bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
			Bb = Bb & " AND NroNivel = " & mNroNivel
		Else
			If mvarClasseNumerica = 1 Then
				' Each dialect converts CodClasse to a number in its own way; any TipoBanco not
				' matched here falls through to TO_NUMBER.
				If mvarTipoBanco = 0 Then
					Bb = Bb & " ORDER BY Val(CodClasse) ASC, NroNivel ASC"
				ElseIf mvarTipoBanco = 1 Then 
					Bb = Bb & " ORDER BY TO_NUMBER(CodClasse) ASC, NroNivel ASC"
				ElseIf mvarTipoBanco = 2 Or CR77LibLogin.HSIS.BDClasse = 3 Or CR77LibLogin.HSIS.BDClasse = 4 Then 
					Bb = Bb & " ORDER BY Cast(CodClasse as int) ASC, NroNivel ASC"
				Else
					Bb = Bb & " ORDER BY TO_NUMBER(CodClasse) ASC, NroNivel ASC"
				End If
			Else
				Bb = Bb & " ORDER BY CodClasse,NroNivel"
			End If
		End If
		mvarDset = mvarCn.Execute(Bb, , 0)
		' With no rows, Retorno becomes 1 and the fields keep the caller's values; otherwise
		' sMoveDados loads the first row and sets Retorno to 0.
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		Else
			' Move os campos para as variáveis de escopo da classe
			sMoveDados()
		End If
		Exit Sub
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mvarRetorno = 2
		
	End Sub
	
	''' <summary>
	''' Checks whether the exact six-part key exists and stores the answer for Salva. With no
	''' connection it returns False and sets Retorno to 2; with TipoBanco unset it returns False and
	''' leaves Retorno unchanged.
	''' </summary>
	Public Function BuscaChave() As Boolean
		Dim Bb As String
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		Bb = ""
		If mvarCn Is Nothing Then
			LiRet = CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
			mvarRetorno = 2
			Exit Function
		End If
		If mvarTipoBanco = -1 Then
			LiRet = CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
			Exit Function
		End If
		Bb = "SELECT * FROM CES_TABREF_NIVEL"
		Bb = Bb & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Bb = Bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Bb = Bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		Bb = Bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		Bb = Bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		Bb = Bb & " AND NroNivel = " & mNroNivel
		' Only EOF of the returned recordset is read; the recordset itself is not kept.
		If mvarCn.Execute(Bb, , 0).EOF Then
			mvarChaveExiste = False
			BuscaChave = False
		Else
			mvarChaveExiste = True
			BuscaChave = True
		End If
		' Para indicar que a busca aconteceu
		mvarBuscaChave = True
Trata_Sai: 
		Exit Function
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
		mvarBuscaChave = False
		BuscaChave = False
		Resume Trata_Sai
	End Function
	
	''' <summary>
	''' pModo 1 inserts and requires the key to be absent, otherwise Retorno is 15. Any other pModo
	''' updates and requires the key to exist, otherwise Retorno is 45.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		Dim pCommand As String
		Dim LcModoSave As Short
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		
		pCommand = ""
		
		If Not mvarBuscaChave Then
			LiRet = CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		If Not mvarChaveExiste Then
			If pModo = 1 Then
				LcModoSave = 1
			Else
				mvarRetorno = 45
				Exit Sub
			End If
		Else
			If pModo <> 1 Then
				LcModoSave = 0
			Else
				mvarRetorno = 15
				Exit Sub
			End If
		End If
		
Monta_Comando: 
		If LcModoSave = 1 Then
			pCommand = "INSERT INTO CES_TABREF_NIVEL("
			pCommand = pCommand & "CodEmpresa,"
			pCommand = pCommand & "CodGrupo,"
			pCommand = pCommand & "CodTabela,"
			pCommand = pCommand & "DataVigencia,"
			pCommand = pCommand & "CodClasse,"
			pCommand = pCommand & "NroNivel,"
			pCommand = pCommand & "ValorNivel,"
			pCommand = pCommand & "TipoDelta,"
			pCommand = pCommand & "ValorDelta)"
			pCommand = pCommand & " VALUES ("
			pCommand = pCommand & "'" & SqlTexto(mCodEmpresa) & "',"
			pCommand = pCommand & "'" & SqlTexto(mCodGrupo) & "',"
			pCommand = pCommand & "'" & SqlTexto(mCodTabela) & "',"
			' A blank date is stored as NULL. The insert formats dates with CR_FormatDataEdit,
			' while every WHERE clause uses CR_FormatData.
			If Trim(mDataVigencia) = "" Then
				pCommand = pCommand & "NULL,"
			Else
				pCommand = pCommand & CR77Lib.oLib.CR_FormatDataEdit(CStr(mDataVigencia), mvarTipoBanco, "") & ","
			End If
			pCommand = pCommand & "'" & SqlTexto(mCodClasse) & "',"
			pCommand = pCommand & mNroNivel & ","
			' Numbers pass through CR_DesformatVlr before they are written into the SQL text.
			pCommand = pCommand & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorNivel)) & ","
			pCommand = pCommand & mTipoDelta & ","
			pCommand = pCommand & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorDelta)) & ")"
		Else
			' Only the three value columns change. The key columns sit in the WHERE clause, so
			' changing a key property after BuscaChave targets a different row.
			pCommand = "UPDATE CES_TABREF_NIVEL SET "
			pCommand = pCommand & "ValorNivel = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorNivel)) & ","
			pCommand = pCommand & "TipoDelta = " & mTipoDelta & ","
			pCommand = pCommand & "ValorDelta = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorDelta))
			pCommand = pCommand & " WHERE "
			pCommand = pCommand & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
			pCommand = pCommand & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
			pCommand = pCommand & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
			pCommand = pCommand & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
			pCommand = pCommand & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
			pCommand = pCommand & " AND NroNivel = " & mNroNivel
		End If
		
		mvarCn.Execute(pCommand)
		mvarRetorno = 0
Trata_Sai: 
		Exit Sub
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
		' If CR_ExibeErros returns 4, the command is rebuilt and executed again from
		' Monta_Comando; any other answer ends with Retorno 2.
		If LiRet = 4 Then
			Resume Monta_Comando
		End If
		mvarRetorno = 2
		Resume Trata_Sai
		Resume
	End Sub
	
	''' <summary>
	''' Copies the current row into the fields. NULL text and dates become "", NULL numbers become
	''' 0, Retorno is 0 on success and 1 when there is no row.
	''' </summary>
	Private Sub sMoveDados()
		Dim LiRet As Short
		On Error GoTo Trata_Erro
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If IsDBNull(mvarDset.Fields("CodEmpresa").Value) Then
			mCodEmpresa = ""
		Else
			mCodEmpresa = mvarDset.Fields("CodEmpresa").Value
		End If
		
		If IsDBNull(mvarDset.Fields("CodGrupo").Value) Then
			mCodGrupo = ""
		Else
			mCodGrupo = mvarDset.Fields("CodGrupo").Value
		End If
		
		If IsDBNull(mvarDset.Fields("CodTabela").Value) Then
			mCodTabela = ""
		Else
			mCodTabela = mvarDset.Fields("CodTabela").Value
		End If
		
		If IsDBNull(mvarDset.Fields("DataVigencia").Value) Then
			mDataVigencia = ""
		Else
			mDataVigencia = mvarDset.Fields("DataVigencia").Value
		End If
		
		If IsDBNull(mvarDset.Fields("CodClasse").Value) Then
			mCodClasse = ""
		Else
			mCodClasse = mvarDset.Fields("CodClasse").Value
		End If
		
		If IsDBNull(mvarDset.Fields("NroNivel").Value) Then
			mNroNivel = 0
		Else
			mNroNivel = mvarDset.Fields("NroNivel").Value
		End If
		
		If IsDBNull(mvarDset.Fields("ValorNivel").Value) Then
			mValorNivel = 0
		Else
			' The value passes through CR_fFormataValor before it is stored in the Double field;
			' ValorDelta is handled the same way.
			mValorNivel = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("ValorNivel").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("TipoDelta").Value) Then
			mTipoDelta = 0
		Else
			mTipoDelta = mvarDset.Fields("TipoDelta").Value
		End If
		
		If IsDBNull(mvarDset.Fields("ValorDelta").Value) Then
			mValorDelta = 0
		Else
			mValorDelta = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("ValorDelta").Value)
		End If
		
		mvarRetorno = 0
		Exit Sub
Trata_Erro: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Deletes every level of the current class for the table and date, ignoring NroNivel; Exclui
	''' removes only the single level in NroNivel.
	''' </summary>
	Public Sub ExcluiNiveis()
		Dim bb As String = ""
		Dim LiRet As Short
		
		On Error GoTo ErroExclui
		
		bb = "DELETE FROM CES_TABREF_NIVEL"
		bb = bb & " WHERE "
		bb = bb & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		bb = bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		bb = bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		bb = bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		bb = bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		
		mvarCn.Execute(bb)
		mvarRetorno = 0

		Exit Sub
		
ErroExclui: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mvarRetorno = 2
	End Sub
	
	Public Sub Exclui()
		Dim bb As String = ""
		Dim LiRet As Short
		
		On Error GoTo ErroExclui
		
		bb = "DELETE FROM CES_TABREF_NIVEL"
		bb = bb & " WHERE "
		bb = bb & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		bb = bb & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		bb = bb & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		bb = bb & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
		bb = bb & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		bb = bb & " AND NroNivel = " & mNroNivel
		
		mvarCn.Execute(bb)
		mvarRetorno = 0
		
		Exit Sub
		
ErroExclui: 
		LiRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Advances the MontaSet result set and loads the new row. Retorno becomes 1 at the end or when
	''' no set was opened, so callers loop while Retorno is 0.
	''' </summary>
	Public Sub LeProximo()
		' With Resume Next, a failing MoveNext does not raise to the caller; execution continues
		' with the EOF check.
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		Else
			mvarDset.MoveNext()
			If mvarDset.EOF Then
				mvarRetorno = 1
				Exit Sub
			Else
				sMoveDados()
			End If
		End If
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		mvarDset = Nothing
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Releases only the recordset reference; the connection assigned through BD is not closed
	''' here.
	''' </summary>
	Public Overloads Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
