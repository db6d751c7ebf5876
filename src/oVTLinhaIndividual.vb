' Reads, inserts, updates and deletes rows of LINHA_INDIV_DATA for one person, keeping the current
' row in private fields exposed as properties. MontaSet opens a recordset of that person's lines
' joined to LINHA, which supplies Denominacao, and loads the first row. LeProximo then steps
' through the recordset, with sMoveDados copying each row into the fields. Salva chooses between
' INSERT and UPDATE by first querying for the person/line pair, and Exclui deletes that pair.
' Results go through Retorno rather than exceptions: 0 success, 1 no row or end of set, 2 caught
' error, plus 15 and 45 from Salva's mode checks.
Imports CR77Lib.oLib
Imports CR77Lib.oErr
Imports VBLibrary.VB6Methods

Friend Class oVTLinhaIndividual
    
    Implements IDisposable
	'Variáveis locais para armazenar valores de propriedades
	Private mvarCn As ADODB.Connection
	Private mvarDset As ADODB.Recordset
	Private mvarRetorno As Short
	Private mvarTipoBanco As Short
	'Variáveis para armazenar nome dos campos da TABLE
	
	Private mlidCodPessoa As Integer
	Private mlidCodLinha As String
	''' <summary>
	''' Held as Object so it can carry either a database date or the "" stored for a null column;
	''' Salva handles both.
	''' </summary>
	Private mlidDataCompet As Object
	Private mlidNroPassagDia As Short
	Private mlidReserva As String
	''' <summary>
	''' Filled only from the LINHA join in MontaSet, which is why it is read-only.
	''' </summary>
	Private mlinDenominacao As String
	
	
	Public Property CodPessoa() As Integer
		Get
			CodPessoa = mlidCodPessoa
		End Get
		Set(ByVal Value As Integer)
			mlidCodPessoa = Value
		End Set
	End Property
	
	Public Property CodLinha() As String
		Get
			CodLinha = mlidCodLinha
		End Get
		Set(ByVal Value As String)
			mlidCodLinha = Value
		End Set
	End Property
	
	Public ReadOnly Property Denominacao() As String
		Get
			Denominacao = mlinDenominacao
		End Get
	End Property
	
	Public Property DataCompet() As Object
		Get
			DataCompet = mlidDataCompet
		End Get
		Set(ByVal Value As Object)
			mlidDataCompet = Value
		End Set
	End Property
	
	Public Property NroPassagDia() As Short
		Get
			NroPassagDia = mlidNroPassagDia
		End Get
		Set(ByVal Value As Short)
			mlidNroPassagDia = Value
		End Set
	End Property
	
	Public Property Reserva() As String
		Get
			Reserva = mlidReserva
		End Get
		Set(ByVal Value As String)
			mlidReserva = Value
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
	
	Public Sub MontaSet()
		
		Dim mPrograma As String
		
		mPrograma = ""
		
		' This check runs before the error handler is set, so a missing BD shows a message box and
		' returns 2 without going through CR_TrataErros.
		If mvarCn Is Nothing Then
			MsgBox("oLinhaIndiv:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If
		
		On Error GoTo L0
		
		
		' A recordset left open by an earlier call is closed before being replaced, so MontaSet
		' can be called again after changing CodPessoa.
		If Not mvarDset Is Nothing AndAlso mvarDset.State <> ADODB.ObjectStateEnum.adStateClosed Then
			mvarDset.Close()
		End If
		
		' The numeric person code is concatenated unquoted; ordering by line and then date makes
		' LeProximo visit each line's competence dates in ascending order.
		mPrograma = "SELECT * FROM LINHA_INDIV_DATA, LINHA WHERE lidCodPessoa = " & mlidCodPessoa
		
		mPrograma = mPrograma & " AND lidCodLinha = linCodLinha"
		
		mPrograma = mPrograma & " ORDER BY lidCodLinha, lidDataCompet ASC"
		
		mvarDset = mvarCn.Execute(mPrograma, , 0)
		
		' An empty result sets 1 and leaves the fields holding their earlier values.
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		sMoveDados()
		
		Exit Sub
L0: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' pModo 1 requests an insert and any other value an update; the existence query decides
	''' whether the request is allowed.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		
		Dim mPrograma As String
		Dim mModo As Short
		Dim mDset As ADODB.Recordset
		
		
		mPrograma = ""
		
		On Error GoTo L3
		
		mPrograma = "SELECT * FROM LINHA_INDIV_DATA"
		mPrograma = mPrograma & " WHERE "
		mPrograma = mPrograma & " lidCodPessoa = " & mlidCodPessoa
		mPrograma = mPrograma & " AND lidCodLinha ='" & Replace(mlidCodLinha, "'", "''") & "'"
		
		mDset = mvarCn.Execute(mPrograma, , 0)
		
		' Example: pModo 1 with no existing row sets mModo 1 and inserts; pModo 1 with a row
		' returns 15 and writes nothing; pModo 0 with a row sets mModo 0 and updates; pModo 0 with
		' no row returns 45. The refused cases jump to L2 so the lookup recordset is still closed.
		If mDset.EOF Then
			If pModo = 1 Then
				mModo = 1
			Else
				
				mvarRetorno = 45
				GoTo L2
			End If
		Else
			
			If pModo = 1 Then
				
				mvarRetorno = 15
				GoTo L2
			Else
				mModo = 0
			End If
		End If
		
L0: 
		
		If mModo = 1 Then
			
			'Incluir novo registro
			mPrograma = "INSERT INTO LINHA_INDIV_DATA("
			mPrograma = mPrograma & " lidCodPessoa,"
			mPrograma = mPrograma & " lidCodLinha,"
			mPrograma = mPrograma & " lidDataCompet,"
			mPrograma = mPrograma & " lidNroPassagDia,"
			mPrograma = mPrograma & "lidReserva)"
			
			mPrograma = mPrograma & " VALUES ("
			mPrograma = mPrograma & mlidCodPessoa & ","
			mPrograma = mPrograma & "'" & Replace(mlidCodLinha, "'", "''") & "',"
			' A blank date, including the "" that sMoveDados stores for a null column, is written
			' as NULL; otherwise CR_FormatDataEdit formats it for the database type set through
			' TipoBanco.
			If Trim(CStr(mlidDataCompet)) = "" Then
				mPrograma = mPrograma & "NULL,"
			Else
				mPrograma = mPrograma & CR_FormatDataEdit(CStr(mlidDataCompet), mvarTipoBanco, "") & ","
			End If
			
			mPrograma = mPrograma & mlidNroPassagDia & ","
			' Reserva passes through CR_fCheckTexto instead of the quote-doubling Replace used for
			' the line code.
			mPrograma = mPrograma & "'" & CR_fCheckTexto(mlidReserva) & "')"
		Else
			
			'Modificar o registro
			mPrograma = "UPDATE LINHA_INDIV_DATA SET "
			' On update the date is tested with IsDate6, so any value it rejects, not only blank
			' text, sets the column to NULL.
			If Not IsDate6(mlidDataCompet) Then
				mPrograma = mPrograma & "lidDataCompet = NULL,"
			Else
				mPrograma = mPrograma & "lidDataCompet = " & CR_FormatDataEdit(CStr(mlidDataCompet), mvarTipoBanco, "") & ","
			End If
			
			mPrograma = mPrograma & "lidNroPassagDia = " & mlidNroPassagDia & ","
			mPrograma = mPrograma & "lidReserva ='" & CR_fCheckTexto(mlidReserva) & "'"
			
			' The update targets the same person/line pair that the existence query looked up.
			mPrograma = mPrograma & " WHERE "
			mPrograma = mPrograma & " lidCodPessoa = " & mlidCodPessoa
			mPrograma = mPrograma & " AND lidCodLinha ='" & Replace(mlidCodLinha, "'", "''") & "'"
		End If
		
		mvarCn.Execute(mPrograma, , 0)
		
		
		mvarRetorno = 0
L2: 
		' L2 is reached on success, on a refused mode and, through Resume, after an error, so the
		' lookup recordset is closed on every path.
		If Not mDset Is Nothing Then
			mDset.Close()
		End If
		mDset = Nothing
		Exit Sub
		
L3: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
		mvarRetorno = 2
		Resume L2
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
		
		' Each null column is mapped to 0 or "" so the properties never hold DBNull; Reserva and
		' Denominacao are also trimmed.
		If IsDbNull(mvarDset.Fields("lidCodPessoa").Value) Then
			mlidCodPessoa = 0
		Else
			mlidCodPessoa = mvarDset.Fields("lidCodPessoa").Value
		End If
		
		If IsDbNull(mvarDset.Fields("lidCodLinha").Value) Then
			mlidCodLinha = ""
		Else
			mlidCodLinha = mvarDset.Fields("lidCodLinha").Value
		End If
		
		If IsDbNull(mvarDset.Fields("lidDataCompet").Value) Then
			mlidDataCompet = ""
		Else
			mlidDataCompet = mvarDset.Fields("lidDataCompet").Value
		End If
		
		If IsDbNull(mvarDset.Fields("lidNroPassagDia").Value) Then
			mlidNroPassagDia = 0
		Else
			mlidNroPassagDia = mvarDset.Fields("lidNroPassagDia").Value
		End If
		
		If IsDbNull(mvarDset.Fields("lidReserva").Value) Then
			mlidReserva = ""
		Else
			mlidReserva = Trim(mvarDset.Fields("lidReserva").Value)
		End If
		
		If IsDbNull(mvarDset.Fields("linDenominacao").Value) Then
			mlinDenominacao = ""
		Else
			mlinDenominacao = Trim(mvarDset.Fields("linDenominacao").Value)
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
		
		mPrograma = "DELETE FROM LINHA_INDIV_DATA WHERE"
		mPrograma = mPrograma & " lidCodPessoa = " & mlidCodPessoa
		mPrograma = mPrograma & " AND lidCodLinha = '" & Replace(mlidCodLinha, "'", "''") & "'"
		
		mvarCn.Execute(mPrograma, , 0)
		
		mvarRetorno = 0
		
		Exit Sub
L0: 
		
		CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		mvarRetorno = 2
	End Sub
	
	Public Sub LeProximo()
		
		' With error handling switched off, a failure in MoveNext reaches the caller and Retorno
		' is left unchanged.
		On Error GoTo 0
		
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
		
		' Closing errors are ignored; only the recordset is released, and the connection from BD
		' stays with the caller.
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
		
		' Only the string fields get explicit empty values; DataCompet stays Nothing until it is
		' set or loaded.
		mlidCodLinha = ""
		mlidReserva = ""
		mlinDenominacao = ""
		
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
