' Keeps one row of HIST_AQS_VL_TRANSP in private fields with matching properties, and reads and
' writes it through the connection assigned to BD. The row is identified by line code, company
' code, branch number and acquisition date. MontaSet lists every acquisition for one line, company
' and branch, newest date first, and loads the first row through sMoveDados. LeProximo moves on to
' older entries, so it only works after MontaSet. Salva and Exclui match on all four key fields,
' with the date formatted for the database kind set in TipoBanco. Results come back in Retorno
' rather than as exceptions.
Imports VBLibrary.VB6Methods
Imports CR77Lib.oErr
Imports CR77Lib.oLib

Friend Class oVTHistAquisicao
	Implements IDisposable
	
	Private mvarCn As ADODB.Connection = Nothing
	Private mvarDset As ADODB.Recordset = Nothing
	Private mvarRetorno As Short
	''' <summary>
	''' Database kind passed to the date formatting calls in Salva and Exclui; set it before calling
	''' them.
	''' </summary>
	Private mvarTipoBanco As Short
	
	Private mhavCodLinha As String = ""
	Private mhavCodEmpresa As String = ""
	Private mhavNroFilial As Short
	''' <summary>
	''' Held as Object because it receives the raw column value, or an empty string when the column
	''' is NULL; it is converted with CStr whenever SQL is built.
	''' </summary>
	Private mhavDtAquisicao As Object
	Private mhavEstqAnt As Double
	Private mhavAquisicao As Double
	
	Public Property CodLinha() As String
		Get
			CodLinha = mhavCodLinha
		End Get
		Set(ByVal Value As String)
			
			mhavCodLinha = Value
			
		End Set
	End Property
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mhavCodEmpresa
		End Get
		Set(ByVal Value As String)
			
			mhavCodEmpresa = Value
			
		End Set
	End Property
	
	Public Property NroFilial() As Short
		Get
			NroFilial = mhavNroFilial
		End Get
		Set(ByVal Value As Short)
			
			mhavNroFilial = Value
			
		End Set
	End Property
	
	Public Property DtAquisicao() As Object
		Get
			DtAquisicao = mhavDtAquisicao
		End Get
		Set(ByVal Value As Object)
			
			mhavDtAquisicao = Value
			
		End Set
	End Property
	
	Public Property EstqAnt() As Double
		Get
			EstqAnt = mhavEstqAnt
		End Get
		Set(ByVal Value As Double)
			
			mhavEstqAnt = Value
			
		End Set
	End Property
	
	Public Property Aquisicao() As Double
		Get
			Aquisicao = mhavAquisicao
		End Get
		Set(ByVal Value As Double)
			
			mhavAquisicao = Value
			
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
	
	''' <summary>
	''' Unlike the stock table query, the branch filter is always applied. Retorno is 2 without a
	''' connection or on error, and 1 when the branch has no history. Otherwise it is the result of
	''' sMoveDados.
	''' </summary>
	Public Sub MontaSet()
		
		Dim vSQL As String
		
		vSQL = ""
		
		If mvarCn Is Nothing Then
			MsgBox6("oHistAqsVlTr:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If
		
		On Error GoTo MontaErr
		
		If Not mvarDset Is Nothing Then
			mvarDset.Close()
			mvarDset = Nothing
		End If
		
		vSQL = "SELECT * FROM HIST_AQS_VL_TRANSP WHERE havCodEmpresa = '" & Replace(mhavCodEmpresa, "'", "''") & "'"
		vSQL = vSQL & " AND havCodLinha = '" & Replace(mhavCodLinha, "'", "''") & "'"
		vSQL = vSQL & " AND havNroFilial = " & CStr(mhavNroFilial)
		' Descending order makes the first loaded row the most recent acquisition; each LeProximo
		' call then moves to an earlier date.
		vSQL = vSQL & " ORDER BY havDtAquisicao DESC"
		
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
	''' pModo works as in the stock table: 1 inserts only (15 when the key exists), -1 inserts or
	''' updates, other values update only (45 when the key is missing). The date is part of the key,
	''' so a new date counts as a new row, e.g. pModo 1 on an existing branch with a new date
	''' inserts.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		
		Dim vSQL As String
		Dim vRs As ADODB.Recordset
		Dim vLogInc As Short
		
		vSQL = ""
		
		On Error GoTo SalvaErr
		
		vSQL = "SELECT * FROM HIST_AQS_VL_TRANSP"
		vSQL = vSQL & " WHERE "
		vSQL = vSQL & " havCodLinha ='" & Replace(mhavCodLinha, "'", "''") & "'"
		vSQL = vSQL & " AND havCodEmpresa ='" & Replace(mhavCodEmpresa, "'", "''") & "'"
		vSQL = vSQL & " AND havNroFilial = " & CStr(mhavNroFilial)
		' The date is formatted by CR_FormatData with TipoBanco, the same call used by the UPDATE
		' and by Exclui, so lookup, update and delete match on the same text.
		vSQL = vSQL & " AND havDtAquisicao = " & CR_FormatData(CStr(mhavDtAquisicao), mvarTipoBanco)
		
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
			vSQL = "INSERT INTO HIST_AQS_VL_TRANSP("
			vSQL = vSQL & " havCodLinha,"
			vSQL = vSQL & " havCodEmpresa,"
			vSQL = vSQL & " havNroFilial,"
			vSQL = vSQL & " havDtAquisicao,"
			vSQL = vSQL & " havEstqAnt,"
			vSQL = vSQL & "havAquisicao)"
			vSQL = vSQL & " VALUES ("
			vSQL = vSQL & "'" & Replace(mhavCodLinha, "'", "''") & "',"
			vSQL = vSQL & "'" & Replace(mhavCodEmpresa, "'", "''") & "',"
			vSQL = vSQL & CStr(mhavNroFilial) & ","
			' A blank date is written as NULL; a record loaded with a NULL date holds an empty
			' string, so saving it inserts NULL here.
			If Trim(CStr(mhavDtAquisicao)) = "" Then
				vSQL = vSQL & "NULL,"
			Else
				' Inserts format the date with CR_FormatDataEdit, while the lookup and the UPDATE
				' use CR_FormatData.
				vSQL = vSQL & CR_FormatDataEdit(CStr(mhavDtAquisicao), mvarTipoBanco, "") & ","
			End If
			vSQL = vSQL & CR_DesformatVlr(CStr(mhavEstqAnt)) & ","
			vSQL = vSQL & CR_DesformatVlr(CStr(mhavAquisicao)) & ")"
		Else
			' Only the two values change; the key columns, including the date, stay as they are.
			vSQL = "UPDATE HIST_AQS_VL_TRANSP SET "
			vSQL = vSQL & "havEstqAnt = " & CR_DesformatVlr(CStr(mhavEstqAnt)) & ","
			vSQL = vSQL & "havAquisicao = " & CR_DesformatVlr(CStr(mhavAquisicao))
			vSQL = vSQL & " WHERE "
			vSQL = vSQL & " havCodLinha ='" & Replace(mhavCodLinha, "'", "''") & "'"
			vSQL = vSQL & " AND havCodEmpresa ='" & Replace(mhavCodEmpresa, "'", "''") & "'"
			vSQL = vSQL & " AND havNroFilial = " & CStr(mhavNroFilial)
			vSQL = vSQL & " AND havDtAquisicao = " & CR_FormatData(CStr(mhavDtAquisicao), mvarTipoBanco)
		End If
		
		mvarCn.Execute(vSQL)
		
		mvarRetorno = 0
		
' Common exit for success, for the 15 and 45 cases and for errors resumed from SalvaErr, so the
' lookup recordset is closed whenever it was opened.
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
	''' Loads the current row into the fields: NULL text becomes an empty string, NULL numbers
	''' become 0, and a NULL date becomes an empty string. With no current row, Retorno is 1 and the
	''' fields keep their old values.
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
		
		If IsDBNull(mvarDset.Fields("havCodLinha").Value) Then
			mhavCodLinha = ""
		Else
			mhavCodLinha = CStr(mvarDset.Fields("havCodLinha").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("havCodEmpresa").Value) Then
			mhavCodEmpresa = ""
		Else
			mhavCodEmpresa = CStr(mvarDset.Fields("havCodEmpresa").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("havNroFilial").Value) Then
			mhavNroFilial = 0
		Else
			mhavNroFilial = CShort(mvarDset.Fields("havNroFilial").Value)
		End If
		
		If IsDBNull(mvarDset.Fields("havDtAquisicao").Value) Then
			mhavDtAquisicao = ""
		Else
			' The date is stored as returned by the recordset, without conversion.
			mhavDtAquisicao = mvarDset.Fields("havDtAquisicao").Value
		End If
		
		If IsDBNull(mvarDset.Fields("havEstqAnt").Value) Then
			mhavEstqAnt = 0
		Else
			mhavEstqAnt = CDbl(CR_fFormataValor(mvarDset.Fields("havEstqAnt").Value))
		End If
		
		If IsDBNull(mvarDset.Fields("havAquisicao").Value) Then
			mhavAquisicao = 0
		Else
			' Both numeric columns pass through CR_fFormataValor before CDbl, so each must come
			' back as text CDbl can parse.
			mhavAquisicao = CDbl(CR_fFormataValor(mvarDset.Fields("havAquisicao").Value))
		End If
		
		mvarRetorno = 0
		
		Exit Sub
		
MoveErr: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		
		mvarRetorno = 2
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Removes a single history entry, since the date narrows the delete to one acquisition of the
	''' branch; no match still ends with Retorno 0.
	''' </summary>
	Public Sub Exclui()
		
		Dim vSQL As String
		
		vSQL = ""
		
		On Error GoTo EXCLUI_ERR
		
		vSQL = "DELETE FROM HIST_AQS_VL_TRANSP WHERE havCodEmpresa = '" & Replace(mhavCodEmpresa, "'", "''") & "'"
		vSQL = vSQL & " AND havCodLinha = '" & Replace(mhavCodLinha, "'", "''") & "'"
		vSQL = vSQL & " AND havNroFilial = " & CStr(mhavNroFilial)
		vSQL = vSQL & " AND havDtAquisicao = " & CR_FormatData(CStr(mhavDtAquisicao), mvarTipoBanco)
		
		mvarCn.Execute(vSQL)
		
		mvarRetorno = 0
		
		Exit Sub
		
EXCLUI_ERR: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		
		mvarRetorno = 2
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Moves to the next older entry of the set opened by MontaSet and loads it; errors are
	''' ignored, and Retorno 1 signals the end or a missing set.
	''' </summary>
	Public Sub LeProximo()
		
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
	''' Closes only the recordset; the connection from BD is left for the caller.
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
	''' Runs the same cleanup for both values of disposing.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
