' Keeps one row of the CES_GRUPO_ATIVIDADE table (company code, group code, description) in
' private fields and reads, inserts, updates and deletes it through an ADODB connection, reporting
' each outcome in Retorno. A caller assigns BD and TipoBanco first; MontaSet and BuscaChave refuse
' to run without both. MontaSet loads either the single row for the current key or every row of
' the company in code order, copying the current row into the fields through sMoveDados, and
' LeProximo walks the rest of that list. Salva needs a prior BuscaChave, whose existence result
' decides between insert and update.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class o76Grupos
	Implements IDisposable
	
	''' <summary>
	''' Written only by BuscaChave and read by Salva; mvarBuscaChave is never cleared on success, so
	''' later Salva calls reuse the last existence result.
	''' </summary>
	Private mvarChaveExiste As Boolean
	Private mvarBuscaChave As Boolean
	
	Private mvarCn As ADODB.Connection
	Private mvarDset As ADODB.Recordset
	Private mvarRetorno As Short
	
	''' <summary>
	''' True makes MontaSet return all rows of the company instead of one key. Setting BD also turns
	''' it on, so TotalSet must be assigned after BD to get a single-row read.
	''' </summary>
	Private mvarTotalSet As Boolean
	Private mvarOrdemSet As Short
	''' <summary>
	''' -1 means not yet assigned; MontaSet and BuscaChave stop with error 1020 while it keeps this
	''' value.
	''' </summary>
	Private mvarTipoBanco As Short = - 1
	
	Dim mCodEmpresa As String = ""
	
	Property CodEmpresa() As String
		Get
			CodEmpresa = mCodEmpresa
		End Get
		Set(ByVal Value As String)
			mCodEmpresa = Value
		End Set
	End Property
	
	
	Dim mCodGrupo As String = "" ' Código:
	
	Property CodGrupo() As String
		Get
			CodGrupo = mCodGrupo
		End Get
		Set(ByVal Value As String)
			' Stored upper-cased, so "ab1" is kept and queried as "AB1".
			mCodGrupo = UCase(Value)
		End Set
	End Property
	
	
	Dim mDenominacao As String = ""
	
	Property Denominacao() As String
		Get
			Denominacao = mDenominacao
		End Get
		Set(ByVal Value As String)
			mDenominacao = Value
		End Set
	End Property
	
	
	
	Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			' Assigning a connection also switches MontaSet to full-list mode.
			mvarCn = Value
			mvarTotalSet = True
		End Set
	End Property
	ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mvarTotalSet = Value
		End Set
	End Property
	
	WriteOnly Property TipoBanco() As Short
        Set(ByVal pTipoBanco As Short)
            mvarTipoBanco = pTipoBanco
        End Set
	End Property

	WriteOnly Property OrdemSet() As Short
        Set(ByVal pOrdem As Short)
            mvarOrdemSet = pOrdem
        End Set
	End Property
	
	Sub MontaSet()
		Dim Sql As String
		
		On Error GoTo ErrorHandler
		
		If mvarCn Is Nothing Then
			CR77Lib.oErr.CR_ExibeErros(1002, "", gErrorTipos.CR_Critico, "Método: MontaSet", 1)
			mvarRetorno = gRetornoTipos.CR_Interno
			Exit Sub
		End If
		
		If mvarTipoBanco = - 1 Then
			CR77Lib.oErr.CR_ExibeErros(1020, "", gErrorTipos.CR_Critico, "Método: MontaSet", 1)
			mvarRetorno = gRetornoTipos.CR_Interno
			Exit Sub
		End If
        
        ' The previous recordset is closed before being replaced so repeated MontaSet calls do not
        ' leave it open.
        If Not mvarDset Is Nothing Then
            If mvarDset.State = ADODB.ObjectStateEnum.adStateOpen Then mvarDset.Close()
        End If
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset
		
		Sql = "SELECT * FROM CES_GRUPO_ATIVIDADE"
        ' Single quotes are doubled to stay inside the SQL literal, e.g. D'Or becomes D''Or.
        Sql = Sql & " WHERE CodEmpresa ='" & Replace(mCodEmpresa, "'", "''") & "'"
		
		' Single-row mode filters on the group code; list mode instead sorts by it so LeProximo
		' visits codes in ascending order.
		If Not mvarTotalSet Then
			Sql = Sql & " AND CodGrupo ='" & Replace(mCodGrupo, "'", "''") & "'"
			
		Else
			Sql = Sql & " ORDER BY CodGrupo ASC"
			
		End If
		
		' The executed command's recordset replaces the one created just above.
		mvarDset = mvarCn.Execute(Sql, , 0)
		
		' An empty result leaves the fields unchanged and only sets CR_EOF.
		If mvarDset.EOF Then
			mvarRetorno = gRetornoTipos.CR_EOF
		Else
			sMoveDados()
		End If
		
		' Sai fora
		Exit Sub
		
ErrorHandler: 
		' TRATAMOS O ERRO
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, gErrorTipos.CR_Critico, "Método: MontaSet", 0)
		' RETORNAMOS UM VARIANT QUE SIGNIFICA ERRO
		mvarRetorno = gRetornoTipos.CR_Interno
		
	End Sub
	
	Function BuscaChave() As Boolean
		Dim Sql As String
		
		On Error GoTo ErrorHandler
		
		If mvarCn Is Nothing Then
			CR77Lib.oErr.CR_ExibeErros(1002, "", gErrorTipos.CR_Critico, "Método: BuscaChave", 1)
			mvarRetorno = gRetornoTipos.CR_Interno
            Exit Function
		End If
		
		If mvarTipoBanco = - 1 Then
			CR77Lib.oErr.CR_ExibeErros(1020, "", gErrorTipos.CR_Critico, "Método: BuscaChave", 1)
			mvarRetorno = gRetornoTipos.CR_Interno
            Exit Function
		End If
		
		Sql = "SELECT * FROM CES_GRUPO_ATIVIDADE"
		
		Sql = Sql & " WHERE "
        Sql = Sql & " CodEmpresa ='" & Replace(mCodEmpresa, "'", "''") & "'"
		Sql = Sql & " AND CodGrupo ='" & Replace(mCodGrupo, "'", "''") & "'"
		
		
		' A temporary recordset is used so the list held in mvarDset is not disturbed.
		Dim rsChave As ADODB.Recordset = mvarCn.Execute(Sql, , 0)
		If rsChave.EOF Then
			mvarChaveExiste = False
			BuscaChave = False
		Else
			mvarChaveExiste = True
			BuscaChave = True
		End If
		rsChave.Close()
		' Marks that a lookup happened, which Salva requires.
		mvarBuscaChave = True
		
SaiFora:
		' Sai fora
		Exit Function
		
ErrorHandler: 
		' TRATAMOS O ERRO
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, gErrorTipos.CR_Critico, "Método: BuscaChave", 0)
		' RETORNAMOS UM VARIANT QUE SIGNIFICA ERRO
		mvarBuscaChave = False
		BuscaChave = False
		Resume SaiFora
		
	End Function
	
	Sub Salva(ByVal pModo As Short)
		
		' Pode Salvar sem ter Buscado? NÃO!
		' Da erro!
		
		Dim sSql As String
		Dim iAcao As Short
		
		On Error GoTo ErrorHandler
		
		' Without a prior BuscaChave the existence flag is meaningless, so saving is refused with
		' error 1024.
		If mvarBuscaChave = False Then
			CR77Lib.oErr.CR_ExibeErros(1024, "", gErrorTipos.CR_Critico, "Método: Salva", 1)
			mvarRetorno = gRetornoTipos.CR_Interno
			Exit Sub
		End If
		
		' Existing key with any mode other than inclusion updates; existing key with inclusion
		' gives CR_JaExist; missing key with inclusion inserts; missing key otherwise gives
		' CR_NaoExist.
		If mvarChaveExiste Then
			If pModo <> gAcao.CR_Inclusao Then
				iAcao = 0 ' FAZER UPDATE
			Else
				mvarRetorno = gRetornoTipos.CR_JaExist
				Exit Sub
			End If
		Else
			If pModo = gAcao.CR_Inclusao Then
				iAcao = 1 ' FAZER INSERT
			Else
				mvarRetorno = gRetornoTipos.CR_NaoExist
				Exit Sub
			End If
		End If
		
		
Grava:
		If iAcao = 1 Then ' Faz insert
			
			sSql = "INSERT INTO CES_GRUPO_ATIVIDADE("
            sSql = sSql & "CodEmpresa,"
			sSql = sSql & "CodGrupo,"
			sSql = sSql & "Denominacao)"
			sSql = sSql & " VALUES ("
			
            sSql = sSql & "'" & Replace(mCodEmpresa, "'", "''") & "',"
			sSql = sSql & "'" & Replace(mCodGrupo, "'", "''") & "',"
			' The description goes through CR_fCheckTexto rather than Replace before being placed
			' in the literal.
			sSql = sSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "')"
			
		Else 
			sSql = "UPDATE CES_GRUPO_ATIVIDADE SET "
            sSql = sSql & "Denominacao ='" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "'"
			
			sSql = sSql & " WHERE "
            sSql = sSql & " CodEmpresa ='" & Replace(mCodEmpresa, "'", "''") & "'"
			sSql = sSql & " AND CodGrupo ='" & Replace(mCodGrupo, "'", "''") & "'"
			
			
		End If
		
		' Grava no banco
		mvarCn.Execute(sSql)
		mvarRetorno = gRetornoTipos.CR_OK
		
SaiFora:
		' Sai fora
		Exit Sub
		
ErrorHandler: 
		' TRATAMOS O ERRO
		If CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, gErrorTipos.CR_Critico, "Método: Salva", 0) = gRetornoTipos.CR_Retentar Then
			Resume Grava
		End If
		mvarRetorno = gRetornoTipos.CR_Interno
		Resume SaiFora
		
	End Sub
	
	Private Sub sMoveDados()
		
		' Mover do recordset para as propriedades
		
		On Error GoTo ErrorHandler
		
		If mvarDset Is Nothing Then
			mvarRetorno = gRetornoTipos.CR_EOF
            Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = gRetornoTipos.CR_EOF
            Exit Sub
		End If
		
        ' Null columns become empty strings so the properties never hold DBNull.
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
		If IsDBNull(mvarDset.Fields("Denominacao").Value) Then
			mDenominacao = ""
		Else 
			mDenominacao = mvarDset.Fields("Denominacao").Value
		End If
        		
		mvarRetorno = gRetornoTipos.CR_OK
		
		' Sai fora
		Exit Sub
		
ErrorHandler: 
		' TRATAMOS O ERRO
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, gErrorTipos.CR_Critico, "Método: MoveDados", 0)
		' RETORNAMOS UM VARIANT QUE SIGNIFICA ERRO
		mvarRetorno = gRetornoTipos.CR_Interno
	End Sub
	
	''' <summary>
	''' Deletes by the current company and group codes without checking the connection or a prior
	''' lookup; any failure, including a missing connection, ends in the error handler with
	''' CR_Interno.
	''' </summary>
	Sub Exclui()
		Dim Sql As String
		
		
		On Error GoTo ErrorHandler
		
		Sql = "DELETE FROM CES_GRUPO_ATIVIDADE"
		
		Sql = Sql & " WHERE "
        Sql = Sql & " CodEmpresa ='" & Replace(mCodEmpresa, "'", "''") & "'"
		Sql = Sql & " AND CodGrupo ='" & Replace(mCodGrupo, "'", "''") & "'"
		
		mvarCn.Execute(Sql)
		
		mvarRetorno = gRetornoTipos.CR_OK
		
		' Sai fora
		Exit Sub
		
ErrorHandler: 
		' TRATAMOS O ERRO
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, gErrorTipos.CR_Critico, "Método: Exclui", 0)
		' RETORNAMOS UM VARIANT QUE SIGNIFICA ERRO
		mvarRetorno = gRetornoTipos.CR_Interno
	End Sub
	
	Sub LeProximo()
		' Vai pro próximo registro
		
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = gRetornoTipos.CR_EOF
			Exit Sub
		End If
		
		' Advancing past the last row sets EOF, which is reported as CR_EOF while the fields keep
		' the last row read.
		mvarDset.MoveNext()
		If mvarDset.EOF Then
			mvarRetorno = gRetornoTipos.CR_EOF
		Else 
			sMoveDados()
		End If
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
		
	End Sub
	
	
	Private Sub Class_Terminate_VB6()
		
		On Error Resume Next
		
		' Only drops the reference; the recordset is not closed here.
		mvarDset = Nothing
		
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	Protected Overrides Sub Finalize()
		Class_Terminate_VB6()
		MyBase.Finalize()
	End Sub
	''' <summary>
	''' Suppressing finalization avoids running the terminate routine a second time from Finalize.
	''' </summary>
	Public Overloads Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	
	''' <summary>
	''' The disposing flag is not consulted; both paths only release the recordset reference.
	''' </summary>
	Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
