' Keeps one row of ESTQ_VALE_TRANSP in private fields exposed as properties, and moves it to and
' from the database through the connection given in BD. The row is keyed by line code, company
' code and branch number. MontaSet opens a recordset and loads its first row through sMoveDados.
' LeProximo steps that same recordset and reloads the fields, so MontaSet must run first. Salva
' and Exclui build SQL from the current field values and run it directly. Results come back in
' Retorno instead of as exceptions: 0 on success, 1 when no row is found, 2 on error, plus 15 and
' 45 from Salva.
Imports VBLibrary.VB6Methods
Imports CR77Lib.oErr
Imports CR77Lib.oLib

Friend Class oVTEstoque
	Implements IDisposable
	
	''' <summary>
	''' Connection supplied by the caller through BD; nothing in this class closes it, only the
	''' recordset in mvarDset is closed.
	''' </summary>
	Private mvarCn As ADODB.Connection = Nothing
	''' <summary>
	''' Recordset shared by MontaSet, LeProximo and sMoveDados; it stays open between calls so
	''' LeProximo can continue where the last read stopped.
	''' </summary>
	Private mvarDset As ADODB.Recordset = Nothing
	Private mvarRetorno As Short
	Private mvarTipoBanco As Short
	''' <summary>
	''' Read only by MontaSet: 1 restricts the query to NroFilial, any other value returns every
	''' branch for the line and company.
	''' </summary>
	Private mvarTpAcesso As Short
	
	Private mevlCodLinha As String = ""
	Private mevlCodEmpresa As String = ""
	Private mevlNroFilial As Short
	Private mevlEstoque As Double
	
	Public Property CodLinha() As String
		Get
			CodLinha = mevlCodLinha
		End Get
		Set(ByVal Value As String)
			
			mevlCodLinha = Value
			
		End Set
	End Property
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mevlCodEmpresa
		End Get
		Set(ByVal Value As String)
			
			mevlCodEmpresa = Value
			
		End Set
	End Property
	
	Public Property NroFilial() As Short
		Get
			NroFilial = mevlNroFilial
		End Get
		Set(ByVal Value As Short)
			
			mevlNroFilial = Value
			
		End Set
	End Property
	
	Public Property Estoque() As Double
		Get
			Estoque = mevlEstoque
		End Get
		Set(ByVal Value As Double)
			
			mevlEstoque = Value
			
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
	
	Public WriteOnly Property TpAcesso() As Short
		Set(ByVal Value As Short)
			
			mvarTpAcesso = Value
			
		End Set
	End Property
	
	''' <summary>
	''' Closes any earlier recordset before querying, then loads the first row. Retorno is 2 without
	''' a connection or on error. It is 1 when the query returns nothing, and the fields then keep
	''' their previous values. Otherwise sMoveDados sets it.
	''' </summary>
	Public Sub MontaSet()
		
		Dim vSQL As String
		
		vSQL = ""
		
		If mvarCn Is Nothing Then
			MsgBox6("oEstqVlTransp:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If
		
		On Error GoTo MontaErr
		
		If Not mvarDset Is Nothing Then
			mvarDset.Close()
			mvarDset = Nothing
		End If
		
		' Single quotes are doubled so a value such as D'AVILA goes into the literal as
		' 'D''AVILA'.
		vSQL = "SELECT * FROM ESTQ_VALE_TRANSP WHERE evlCodLinha = '" & Replace(mevlCodLinha, "'", "''") & "'"
		vSQL = vSQL & " AND  evlCodEmpresa = '" & Replace(mevlCodEmpresa, "'", "''") & "'"
		If mvarTpAcesso = 1 Then
			vSQL = vSQL & " AND evlNroFilial = " & CStr(mevlNroFilial)
		Else
			' Ordering by branch makes LeProximo visit the branches in ascending order.
			vSQL = vSQL & " ORDER BY evlNroFilial"
		End If
		
		mvarDset = mvarCn.Execute(vSQL, , 0)
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		Call sMoveDados()
		
		Exit Sub
		
MontaErr: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
		
		mvarRetorno = 2
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' pModo selects the behaviour: 1 only inserts and gives 15 if the key already exists; -1
	''' inserts when missing and updates otherwise; any other value only updates and gives 45 when
	''' the key is missing. Example: pModo 0 with no matching row leaves the table unchanged and
	''' Retorno 45.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		
		Dim vSQL As String
		Dim vRs As ADODB.Recordset
		Dim vLogInc As Short
		
		vSQL = ""
		
		On Error GoTo SalvaErr
		
		vSQL = "SELECT * FROM ESTQ_VALE_TRANSP"
		vSQL = vSQL & " WHERE "
		vSQL = vSQL & " evlCodLinha ='" & Replace(mevlCodLinha, "'", "''") & "'"
		vSQL = vSQL & " AND evlCodEmpresa ='" & Replace(mevlCodEmpresa, "'", "''") & "'"
		vSQL = vSQL & " AND evlNroFilial = " & CStr(mevlNroFilial)
		
		' The existence check uses a separate recordset, so mvarDset and any walk in progress
		' through LeProximo are untouched.
		vRs = mvarCn.Execute(vSQL, , 0)
		
		If vRs.EOF Then
			If (pModo = 1) Or (pModo = -1) Then
				vLogInc = 1
			Else
				mvarRetorno = 45
				GoTo SalvaSai
			End If
		Else
			If pModo = 1 Then
				mvarRetorno = 15
				GoTo SalvaSai
			Else
				vLogInc = 0
			End If
		End If
		
		If vLogInc = 1 Then
			vSQL = "INSERT INTO ESTQ_VALE_TRANSP("
			vSQL = vSQL & " evlCodLinha,"
			vSQL = vSQL & " evlCodEmpresa,"
			vSQL = vSQL & " evlNroFilial,"
			vSQL = vSQL & "evlEstoque)"
			vSQL = vSQL & " VALUES ("
			vSQL = vSQL & "'" & Replace(mevlCodLinha, "'", "''") & "',"
			vSQL = vSQL & "'" & Replace(mevlCodEmpresa, "'", "''") & "',"
			vSQL = vSQL & CStr(mevlNroFilial) & ","
			' The stock value is turned into text and passed through CR_DesformatVlr before being
			' placed in the SQL.
			vSQL = vSQL & CR_DesformatVlr(CStr(mevlEstoque)) & ")"
		Else
			vSQL = "UPDATE ESTQ_VALE_TRANSP SET "
			vSQL = vSQL & "evlEstoque = " & CR_DesformatVlr(CStr(mevlEstoque))
			vSQL = vSQL & " WHERE "
			vSQL = vSQL & " evlCodLinha ='" & Replace(mevlCodLinha, "'", "''") & "'"
			vSQL = vSQL & " AND evlCodEmpresa ='" & Replace(mevlCodEmpresa, "'", "''") & "'"
			vSQL = vSQL & " AND evlNroFilial = " & CStr(mevlNroFilial)
		End If
		
		mvarCn.Execute(vSQL)
		
		mvarRetorno = 0
		
' Reached on success, from the 15 and 45 exits, and via Resume after an error, so the lookup
' recordset is closed on every path; vRs is Nothing when the lookup itself failed.
SalvaSai: 
		
		If Not vRs Is Nothing Then
			vRs.Close()
		End If
		
		vRs = Nothing
		
		Exit Sub
		
SalvaErr: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
		
		mvarRetorno = 2
		
		Resume SalvaSai
		
	End Sub
	
	''' <summary>
	''' Copies the current row of mvarDset into the fields, mapping NULL text to empty strings and
	''' NULL numbers to 0; with no current row it sets Retorno 1 and leaves the fields unchanged.
	''' </summary>
	Private Sub sMoveDados()
		
		On Error GoTo MoveErr
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		Else
			If mvarDset.EOF Then
				mvarRetorno = 1
				Exit Sub
			End If
		End If
		
		If IsDBNull(mvarDset.Fields("evlCodLinha").Value) Then
			mevlCodLinha = ""
		Else
			mevlCodLinha = CStr(mvarDset.Fields("evlCodLinha").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("evlCodEmpresa").Value) Then
			mevlCodEmpresa = ""
		Else
			mevlCodEmpresa = CStr(mvarDset.Fields("evlCodEmpresa").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("evlNroFilial").Value) Then
			mevlNroFilial = 0
		Else
			mevlNroFilial = CShort(mvarDset.Fields("evlNroFilial").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("evlEstoque").Value) Then
			mevlEstoque = 0
		Else
			' The stored value goes through CR_fFormataValor and then CDbl, so the result must be
			' text CDbl can parse.
			mevlEstoque = CDbl(CR_fFormataValor(mvarDset.Fields("evlEstoque").Value))
		End If
		
		mvarRetorno = 0
		
		Exit Sub
		
MoveErr: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		
		mvarRetorno = 2
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Deletes the row matching the three key fields as they are now, so after a walk with
	''' LeProximo they refer to the branch last loaded. Deleting a key that is absent still ends
	''' with Retorno 0.
	''' </summary>
	Public Sub Exclui()
		
		Dim vSQL As String
		
		vSQL = ""
		
		On Error GoTo EXCLUI_ERR
		
		vSQL = "DELETE FROM ESTQ_VALE_TRANSP WHERE evlCodLinha = '" & Replace(mevlCodLinha, "'", "''") & "'"
		vSQL = vSQL & " AND evlCodEmpresa = '" & Replace(mevlCodEmpresa, "'", "''") & "'"
		vSQL = vSQL & " AND evlNroFilial = " & CStr(mevlNroFilial)
		
		mvarCn.Execute(vSQL)
		
		mvarRetorno = 0
		
		Exit Sub
		
EXCLUI_ERR: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		
		mvarRetorno = 2
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Advances to the next row of the recordset opened by MontaSet and loads it; Retorno 1 marks
	''' the end or a missing recordset.
	''' </summary>
	Public Sub LeProximo()
		
		' Errors are ignored here; sMoveDados reports its own errors through Retorno.
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		Else
			mvarDset.MoveNext()
			If mvarDset.EOF Then
				mvarRetorno = 1
				Exit Sub
			End If
		End If
		
		Call sMoveDados()
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
		
	End Sub
	
	''' <summary>
	''' Closes the recordset only, and any error while closing is ignored.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		
		On Error Resume Next
		
		If Not mvarDset Is Nothing Then
			mvarDset.Close()
		End If
		
		mvarDset = Nothing
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	''' <summary>
	''' Both Dispose paths run the same cleanup, whatever the value of disposing.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
