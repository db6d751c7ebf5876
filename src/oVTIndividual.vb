' Holds one row of VALE_TRANSP_INDIV in private fields exposed as properties, and writes or
' removes it through the ADO connection the caller assigns to BD. Salva inserts the current field
' values and Exclui deletes rows. sMoveDados copies the recordset's current row back into the
' fields, and LeProximo advances that recordset before calling it. Operations report through
' Retorno rather than raising: 0 for success, 1 when there is no recordset or it is past its end,
' 2 when an error was caught.
Imports CR77Lib.oLib
Imports CR77Lib.oErr

Friend Class oVTIndividual
    
    Implements IDisposable
	'Variáveis locais para armazenar valores de propriedades
	Private mvarCn As ADODB.Connection
	Private mvarDset As ADODB.Recordset
	''' <summary>
	''' Status code read through Retorno; each operation overwrites it, so callers must check it
	''' right after the call they care about.
	''' </summary>
	Private mvarRetorno As Short
	Private mvarTipoBanco As Short
	'Variáveis para armazenar nome dos campos da TABLE

	Private mvtiCodEmpresa As String
	Private mvtiCodPessoa As Integer
	Private mvtiCodLinha As String
	Private mvtiQtdeVales As Double
	Private mvtiValorVales As Double
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mvtiCodEmpresa
		End Get
		Set(ByVal Value As String)
			mvtiCodEmpresa = Value
		End Set
	End Property
	
	Public Property CodPessoa() As Integer
		Get
			CodPessoa = mvtiCodPessoa
		End Get
		Set(ByVal Value As Integer)
			mvtiCodPessoa = Value
		End Set
	End Property
	
	Public Property CodLinha() As String
		Get
			CodLinha = mvtiCodLinha
		End Get
		Set(ByVal Value As String)
			mvtiCodLinha = Value
		End Set
	End Property
	
	Public Property QtdeVales() As Double
		Get
			QtdeVales = mvtiQtdeVales
		End Get
		Set(ByVal Value As Double)
			mvtiQtdeVales = Value
		End Set
	End Property
	
	Public Property ValorVales() As Double
		Get
			ValorVales = mvtiValorVales
		End Get
		Set(ByVal Value As Double)
			mvtiValorVales = Value
		End Set
	End Property
	
	
	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
		End Set
	End Property
	
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	Public WriteOnly Property TipoBanco() As Short
		Set(ByVal Value As Short)
			mvarTipoBanco = Value
		End Set
	End Property
	
	Public Sub Salva()
		
		Dim mPrograma As String
		
		mPrograma = ""
		
		' Any failure while building or executing the statement jumps to L1, which sets Retorno to
		' 2 and resumes at L0 so the method exits normally without logging through CR_TrataErros.
		On Error GoTo L1
		
        'Incluir novo registro
        mPrograma = "INSERT INTO VALE_TRANSP_INDIV("
		mPrograma = mPrograma & " vtiCodEmpresa,"
		mPrograma = mPrograma & " vtiCodPessoa,"
		mPrograma = mPrograma & " vtiCodLinha,"
		mPrograma = mPrograma & " vtiQtdeVales,"
		mPrograma = mPrograma & "vtiValorVales)"
		
		mPrograma = mPrograma & " VALUES ("
		' Single quotes are doubled, so a code such as O'K becomes 'O''K' inside the SQL literal;
		' the person code and both numbers are written unquoted.
		mPrograma = mPrograma & "'" & Replace(mvtiCodEmpresa, "'", "''") & "',"
		mPrograma = mPrograma & mvtiCodPessoa & ","
		mPrograma = mPrograma & "'" & Replace(mvtiCodLinha, "'", "''") & "',"
		' Both numeric values pass through CR_DesformatVlr before being concatenated, so their
		' text in the statement is whatever that library routine returns.
		mPrograma = mPrograma & CR_DesformatVlr(mvtiQtdeVales) & ","
		mPrograma = mPrograma & CR_DesformatVlr(mvtiValorVales) & ")"
		
		mvarCn.Execute(mPrograma, , 0)
		
		
		mvarRetorno = 0
L0: 
		Exit Sub
		
L1: 
		mvarRetorno = 2
		Resume L0
	End Sub
	
	Private Sub sMoveDados()
		
		On Error GoTo L0
		
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' Null columns become "" or 0 so the properties never hold DBNull; the two numeric columns
		' are also passed through CR_fFormataValor.
		If IsDbNull(mvarDset.Fields("vtiCodEmpresa").Value) Then
			mvtiCodEmpresa = ""
		Else
			mvtiCodEmpresa = mvarDset.Fields("vtiCodEmpresa").Value
		End If
		
		If IsDbNull(mvarDset.Fields("vtiCodPessoa").Value) Then
			mvtiCodPessoa = 0
		Else
			mvtiCodPessoa = mvarDset.Fields("vtiCodPessoa").Value
		End If
		
		If IsDbNull(mvarDset.Fields("vtiCodLinha").Value) Then
			mvtiCodLinha = ""
		Else
			mvtiCodLinha = mvarDset.Fields("vtiCodLinha").Value
		End If
		
		If IsDbNull(mvarDset.Fields("vtiQtdeVales").Value) Then
			mvtiQtdeVales = 0
		Else
			mvtiQtdeVales = CR_fFormataValor(mvarDset.Fields("vtiQtdeVales").Value)
		End If
		
		If IsDbNull(mvarDset.Fields("vtiValorVales").Value) Then
			mvtiValorVales = 0
		Else
			mvtiValorVales = CR_fFormataValor(mvarDset.Fields("vtiValorVales").Value)
		End If
		
		mvarRetorno = 0
		
		Exit Sub
L0: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = 2
	End Sub
	
	
	Public Sub Exclui()
		
		Dim mPrograma As String
		
		On Error GoTo L0
		
		' The only condition is the company code, so all rows carrying that code are removed
		' whatever their person or line.
		mPrograma = "DELETE FROM VALE_TRANSP_INDIV WHERE vtiCodEmpresa = '" & Replace(mvtiCodEmpresa, "'", "''") & "'"
		
		mvarCn.Execute(mPrograma, , 0)
		
		
		mvarRetorno = 0
		
		Exit Sub
L0: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		mvarRetorno = 2
	End Sub
	
	Public Sub LeProximo()
		
		' On Error GoTo 0 turns error handling off here, so a failure in MoveNext propagates to
		' the caller instead of setting Retorno to 2.
		On Error GoTo 0
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' Reaching EOF after MoveNext reports 1; otherwise sMoveDados loads the new row and sets
		' Retorno itself.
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
		
		' Errors while closing are ignored so teardown always finishes; only the recordset is
		' released, and the connection from BD stays with the caller.
		On Error Resume Next
		If Not mvarDset Is Nothing Then
			mvarDset.Close()
		End If
		
		mvarDset = Nothing
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		
		'Inicialização de variável.
		mvarCn = Nothing
		mvarDset = Nothing
		' String fields start as empty text; the numeric fields keep their default of zero.
		mvtiCodEmpresa = ""
		mvtiCodLinha = ""
		
		Class_Initialize_VB6()
	End Sub
	Public Overloads Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	'IDisposable
	Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
