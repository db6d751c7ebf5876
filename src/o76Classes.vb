' Keeps one CES_CLASSE row (company, group, class code and lower/upper points) in fields and reads
' and writes it through an ADODB connection supplied by the caller. Set BD and TipoBanco first.
' MontaSet then opens a recordset and copies its first row into the fields through sMoveDados, and
' LeProximo moves on row by row. BuscaChave records whether the current key exists, and Salva uses
' that to choose between INSERT and UPDATE. Results are reported through Retorno rather than
' exceptions: 0 on success, 1 when no row is left, 2 on error.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Friend Class o76Classes
	Implements IDisposable
	
	'Código da Empresa
	Private mCodEmpresa As String
	
	'Código do Grupo
	Private mCodGrupo As String
	
	'Código da Classe
	Private mCodClasse As String
	
	'Pontos Inferior
	Private mPontosInferior As Short
	
	'Pontos Superior
	Private mPontosSuperior As String
	
	'Property Variables:
	Private mvarChaveExiste As Boolean
	''' <summary>
	''' Becomes True only after BuscaChave finishes its query, and Salva refuses to run until then.
	''' Nothing resets it, so a later Salva reuses the last lookup's result.
	''' </summary>
	Private mvarBuscaChave As Boolean
	Private mvarCn As ADODB.Connection 'local copy
	''' <summary>
	''' Holds the cursor that MontaSet opens, LeProximo advances and sMoveDados reads the current
	''' row from.
	''' </summary>
	Private mvarDset As ADODB.Recordset 'local copy
	''' <summary>
	''' Set to 0 on success, 1 when there is no row or the cursor is at EOF, and 2 on error. Salva
	''' also sets 15 for an insert on an existing key and 45 for an update on a missing key.
	''' </summary>
	Private mvarRetorno As Short 'local copy
	''' <summary>
	''' When True, MontaSet lists every class of the group instead of filtering by CodClasse.
	''' </summary>
	Private mvarTotalSet As Boolean 'local copy
	Private mvarOrdemSet As Short 'local copy
	''' <summary>
	''' Starts at -1, and MontaSet and BuscaChave stop with Retorno 2 while it is still -1.
	''' </summary>
	Private mvarTipoBanco As Short ' local copy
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
			
			mCodGrupo = VB.UCase(Value)
			
		End Set
	End Property
	
	Public Property CodClasse() As String
		Get
			
			CodClasse = mCodClasse
			
		End Get
		Set(ByVal Value As String)
			
			mCodClasse = VB.UCase(Value)
			
		End Set
	End Property
	
	Public Property PontosInferior() As Short
		Get
			
			PontosInferior = mPontosInferior
			
		End Get
		Set(ByVal Value As Short)
			
			mPontosInferior = Value
			
		End Set
	End Property
	
	Public Property PontosSuperior() As String
		Get
			
			PontosSuperior = mPontosSuperior
			
		End Get
		Set(ByVal Value As String)
			
			mPontosSuperior = Value
			
		End Set
	End Property
	
	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
			' Assigning a connection switches to list-all mode, so set TotalSet to False after BD
			' to fetch a single class.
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
	
	Private Function SqlTexto(ByVal Valor As String) As String
		' Doubles single quotes so a value stays inside its SQL literal, for example a'b becomes
		' a''b.
		SqlTexto = Replace(Valor, "'", "''")
	End Function
	
	Public Sub MontaSet()
		
		On Error GoTo Trata_Erro
		
		Dim Sql As String
		
		If mvarCn Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		If mvarTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		' Closes any cursor left open by an earlier call before replacing it.
		If Not mvarDset Is Nothing Then
			If mvarDset.State = ADODB.ObjectStateEnum.adStateOpen Then mvarDset.Close()
		End If
		mvarDset = Nothing
		
		mvarDset = New ADODB.Recordset
		
		Sql = "SELECT * FROM CES_CLASSE"
		Sql = Sql & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		
		If Not mvarTotalSet Then
			Sql = Sql & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		Else
			' With ClasseNumerica = 1, codes are cast to numbers so that "10" sorts after "9". The
			' function used depends on TipoBanco: Val for 0, TO_NUMBER for 1, CAST for 2 or when
			' HSIS.BDClasse is 3 or 4, and TO_NUMBER otherwise.
			If mvarClasseNumerica = 1 Then
				If mvarTipoBanco = 0 Then
					Sql = Sql & " ORDER BY Val(CodClasse) ASC"
				ElseIf mvarTipoBanco = 1 Then 
					Sql = Sql & " ORDER BY TO_NUMBER(CodClasse) ASC"
				ElseIf (mvarTipoBanco = 2) Or (CR77LibLogin.HSIS.BDClasse = 3) Or (CR77LibLogin.HSIS.BDClasse = 4) Then 
					Sql = Sql & " ORDER BY Cast(CodClasse as int) ASC"
				Else
					Sql = Sql & " ORDER BY TO_NUMBER(CodClasse) ASC"
				End If
			Else
				Sql = Sql & " ORDER BY CodClasse ASC"
			End If
		End If
		
		mvarDset = mvarCn.Execute(Sql, , 0)
		
		' An empty result leaves the fields holding their previous values and sets Retorno to 1.
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' Loads the first row; sMoveDados sets Retorno to 0.
		sMoveDados()
		
		Exit Sub
		
Trata_Erro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mvarRetorno = 2
		
	End Sub
	
	Private mvarClasseNumerica As Short
	Public WriteOnly Property ClasseNumerica() As Short
		Set(ByVal Value As Short)
			mvarClasseNumerica = Value
		End Set
	End Property
	
	Public Function BuscaChave() As Boolean
		
		On Error GoTo Trata_Erro
		
		Dim Sql As String
		
		If mvarCn Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
			mvarRetorno = 2
			Exit Function
		End If
		
		If mvarTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
			mvarRetorno = 2
			Exit Function
		End If
		
		Sql = "SELECT * FROM CES_CLASSE"
		Sql = Sql & " WHERE "
		Sql = Sql & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Sql = Sql & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		
		Dim rs As ADODB.Recordset
		
		' Uses a local recordset, so the cursor opened by MontaSet is left where it was.
		rs = mvarCn.Execute(Sql, , 0)
		
		If rs.EOF Then
			mvarChaveExiste = False
			BuscaChave = False
		Else
			mvarChaveExiste = True
			BuscaChave = True
		End If
		rs.Close()
		
		mvarBuscaChave = True
		
' Reached both normally and, through Resume, from the error handler, so the recordset reference is
' always released.
TrataSaida: 
		rs = Nothing
		
		Exit Function
Trata_Erro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
		mvarBuscaChave = False
		BuscaChave = False
		
		Resume TrataSaida
		
	End Function
	
	Public Sub Salva(ByVal pModo As Short)
		
		On Error GoTo Trata_Erro
		
		Dim Sql As String
		
		' BuscaChave must run first for the same key so that mvarChaveExiste reflects the
		' database.
		If Not mvarBuscaChave Then
			Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		Dim WvModo As Short
		
		' With pModo = 1 and the key absent, the row is inserted. Any other pModo with the key
		' present updates it. The two mismatched cases return 15 or 45 without touching the
		' database.
		If Not mvarChaveExiste Then
			If pModo = 1 Then
				WvModo = 1
			Else
				mvarRetorno = 45
				Exit Sub
			End If
		Else
			If pModo = 1 Then
				mvarRetorno = 15
				Exit Sub
			Else
				WvModo = 0
			End If
		End If
		
TratarErro: 
		
		If WvModo = 1 Then
			Sql = "INSERT INTO CES_CLASSE("
			Sql = Sql & "CodEmpresa,"
			Sql = Sql & "CodGrupo,"
			Sql = Sql & "CodClasse,"
			Sql = Sql & "PontosInferior,"
			Sql = Sql & "PontosSuperior)"
			
			Sql = Sql & " VALUES ("
			Sql = Sql & "'" & SqlTexto(mCodEmpresa) & "',"
			Sql = Sql & "'" & SqlTexto(mCodGrupo) & "',"
			Sql = Sql & "'" & SqlTexto(mCodClasse) & "',"
			' PontosInferior is a number and goes in unquoted, while PontosSuperior is a string
			' and is quoted.
			Sql = Sql & mPontosInferior & ","
			Sql = Sql & "'" & SqlTexto(mPontosSuperior) & "')"
		Else
			Sql = "UPDATE CES_CLASSE SET "
			Sql = Sql & "PontosInferior = " & mPontosInferior & ","
			Sql = Sql & "PontosSuperior ='" & SqlTexto(mPontosSuperior) & "'"
			Sql = Sql & " WHERE "
			Sql = Sql & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
			Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
			Sql = Sql & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		End If
		
		mvarCn.Execute(Sql)
		
		mvarRetorno = 0
		
TrataSaida: 
		Exit Sub
		
Trata_Erro: 
		' If the error routine returns 4, execution resumes at TratarErro, so the same statement
		' is rebuilt and run again. Any other result sets Retorno to 2.
		Select Case CShort(CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0))
			Case 4
				Resume TratarErro
			Case Else
				mvarRetorno = 2
		End Select
		
		Resume TrataSaida
		
	End Sub
	
	Private Sub sMoveDados()
		
		On Error GoTo Trata_Erro
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' NULL columns become empty strings, or 0 for PontosInferior. Non-null values rely on
		' Option Strict Off to convert implicitly.
		If IsDbNull(mvarDset.Fields("CodEmpresa").Value) Then
			mCodEmpresa = ""
		Else
			mCodEmpresa = mvarDset.Fields("CodEmpresa").Value
		End If
		If IsDbNull(mvarDset.Fields("CodGrupo").Value) Then
			mCodGrupo = ""
		Else
			mCodGrupo = mvarDset.Fields("CodGrupo").Value
		End If
		If IsDbNull(mvarDset.Fields("CodClasse").Value) Then
			mCodClasse = ""
		Else
			mCodClasse = mvarDset.Fields("CodClasse").Value
		End If
		If IsDbNull(mvarDset.Fields("PontosInferior").Value) Then
			mPontosInferior = 0
		Else
			mPontosInferior = mvarDset.Fields("PontosInferior").Value
		End If
		If IsDbNull(mvarDset.Fields("PontosSuperior").Value) Then
			mPontosSuperior = ""
		Else
			mPontosSuperior = mvarDset.Fields("PontosSuperior").Value
		End If
		
		mvarRetorno = 0
		
		Exit Sub
		
Trata_Erro: 
		
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mvarRetorno = 2
		
	End Sub
	
	Public Sub Exclui()
		
		Dim Sql As String
		
		' There is no check for a missing connection here. Execute on Nothing raises an error,
		' which lands in Trata_Erro and sets Retorno to 2.
		On Error GoTo Trata_Erro
		
		Sql = "DELETE FROM CES_CLASSE"
		Sql = Sql & " WHERE "
		Sql = Sql & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Sql = Sql & " AND CodClasse ='" & SqlTexto(mCodClasse) & "'"
		
		mvarCn.Execute(Sql)
		
		mvarRetorno = 0
		
		Exit Sub
		
Trata_Erro: 
		
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mvarRetorno = 2
		
	End Sub
	
	Public Sub LeProximo()
		
		' Errors from MoveNext are silently ignored, so callers must rely on Retorno, which is 1
		' at end of data, to stop looping.
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		mvarDset.MoveNext()
		
		If mvarDset.EOF Then
			mvarRetorno = 1
		Else
			sMoveDados()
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
		mvarChaveExiste = False
		mvarBuscaChave = False
		mvarCn = Nothing
		mvarDset = Nothing
		' -1 marks the database type as not yet set.
		mvarTipoBanco = - 1
		mCodEmpresa = ""
		mCodGrupo = ""
		mCodClasse = ""
		mPontosSuperior = ""
		Class_Initialize_VB6()
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	''' <summary>
	''' Only drops the recordset reference; the connection in mvarCn is not closed.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
