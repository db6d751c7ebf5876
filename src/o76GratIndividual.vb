' Reads, saves and deletes the link between a person and a gratification, reading from
' GRATIF_PESSOA joined to GRATIF_VALOR. A caller sets the key properties and a connection through
' BD, then calls MontaSet, which runs the query and copies the first row into fields through
' sMoveDados. LeProximo then steps through the remaining rows, and the values are read back
' through the properties. Salva inserts or updates one row, and Exclui deletes one row, both
' matched on person, table, effective date and gratification code. Retorno reports the outcome: 0
' means success, 1 means no row or end of rows, and 2 means an error.
Imports System.Math

Friend Class o76GratIndividual
	Implements System.IDisposable

	Private mvarCn As ADODB.Connection = Nothing 'local copy
	Private mvarDset As ADODB.Recordset = Nothing 'local copy
	Private mvarRetorno As Short
	''' <summary>
	''' When True, MontaSet returns every gratification of the person in the company, ordered by
	''' table and gratification code; when False it narrows the query to the single key held in the
	''' properties.
	''' </summary>
	Private mvarTotalSet As Boolean
	Private mvarTipoBanco As Short
	Private mgpsCodPessoa As Integer
	Private mgpsCodTabela As String = ""
	Private mgpsDataVigencia As String
	Private mgpsCodGratificacao As String = ""
	Private mgpsCodRubrica As Short
	Private mgvlCodEmpresa As String = ""
	Private mgvlValorGratif As Double
	Private mvarDenominacao As String = ""

	Public Property CodPessoa() As Integer
		Get
			CodPessoa = mgpsCodPessoa
		End Get
		Set(ByVal Value As Integer)
			mgpsCodPessoa = Value
		End Set
	End Property

	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mgvlCodEmpresa
		End Get
		Set(ByVal Value As String)
			mgvlCodEmpresa = Value
		End Set
	End Property


	Public Property CodTabela() As String
		Get
			CodTabela = mgpsCodTabela
		End Get
		Set(ByVal Value As String)
			mgpsCodTabela = Value
		End Set
	End Property

	Public Property DataVigencia() As String
		Get
			DataVigencia = mgpsDataVigencia
		End Get
		Set(ByVal Value As String)
			mgpsDataVigencia = Value
		End Set
	End Property

	Public Property CodGratificacao() As String
		Get
			CodGratificacao = mgpsCodGratificacao
		End Get
		Set(ByVal Value As String)
			mgpsCodGratificacao = Value
		End Set
	End Property

	Public Property CodRubrica() As Short
		Get
			CodRubrica = mgpsCodRubrica
		End Get
		Set(ByVal Value As Short)
			mgpsCodRubrica = Value
		End Set
	End Property

	Public ReadOnly Property Valor() As Double
		Get
			Valor = mgvlValorGratif
		End Get
	End Property

	Public ReadOnly Property Denominacao() As String
		Get
			Denominacao = mvarDenominacao
		End Get
	End Property

	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			' Assigning the connection also sets TotalSet back to True, so a caller wanting a
			' single-key lookup must set TotalSet to False after setting BD, not before.
			mvarCn = Value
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

	Public Sub MontaSet()

		Dim vSql As String
		' With no connection it stops with Retorno 2 before building any SQL.
		On Error GoTo MontaSet_Err

		vSql = ""

		If mvarCn Is Nothing Then
			oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If

		' Any recordset left from a previous call is closed first, so calling again restarts the
		' row walk from the first row.
		If Not (mvarDset Is Nothing) Then
			mvarDset.Close()
			mvarDset = Nothing
		End If


		vSql = "SELECT * FROM GRATIF_PESSOA, GRATIF_VALOR "
		vSql = vSql & " WHERE gpsCodTabela=gvlCodTabela"
		vSql = vSql & " AND gpsDataVigencia=gvlDataVigencia"
		vSql = vSql & " AND gpsCodGratificacao=gvlCodGratificacao"

		vSql = vSql & " AND gpsCodPessoa=" & mgpsCodPessoa
		' Single quotes are doubled so that a code containing an apostrophe stays inside the SQL
		' literal.
		vSql = vSql & " AND gvlCodEmpresa='" & Replace(mgvlCodEmpresa, "'", "''") & "'"

		If mvarTotalSet = False Then
			vSql = vSql & " AND gpsCodTabela='" & Replace(mgpsCodTabela, "'", "''") & "'"
			vSql = vSql & " AND gpsDataVigencia=" & oLib.CR_fFormatData(mgpsDataVigencia, mvarTipoBanco)
			vSql = vSql & " AND gpsCodGratificacao='" & Replace(mgpsCodGratificacao, "'", "''") & "'"
		Else
			vSql = vSql & " ORDER BY gpsCodTabela, gpsCodGratificacao"
		End If

		mvarDset = mvarCn.Execute(vSql, , 0)

		' On an empty result the fields keep whatever values they held before, so callers must
		' check Retorno before reading the properties.
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If

		sMoveDados()

		Exit Sub

MontaSet_Err:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mvarRetorno = 2

	End Sub

	''' <summary>
	''' A pModo of 1 means insert; any other value means update. The existence check decides whether
	''' the mode is allowed: for example, pModo 1 on a key that already exists reports error 15, and
	''' an update of a missing key reports error 45, and both leave Retorno at 2.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)

		Dim vSql As String
		Dim vInclui As Short
		Dim vRs As ADODB.Recordset
		Dim vSemLinha As Boolean
		On Error GoTo Salva_Err

		vSql = "SELECT * FROM GRATIF_PESSOA "
		vSql = vSql & " WHERE gpsCodPessoa = " & mgpsCodPessoa
		vSql = vSql & " AND gpsCodTabela='" & Replace(mgpsCodTabela, "'", "''") & "'"
		vSql = vSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgpsDataVigencia, mvarTipoBanco)
		vSql = vSql & " AND gpsCodGratificacao='" & Replace(mgpsCodGratificacao, "'", "''") & "'"

		vRs = mvarCn.Execute(vSql, , 0)
		' The EOF flag is captured before the check recordset is closed, because the recordset
		' cannot be read after Close.
		vSemLinha = vRs.EOF
		vRs.Close()
		vRs = Nothing

		If vSemLinha = True Then
			If pModo = 1 Then
				vInclui = 1
			Else
				oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 1)
				mvarRetorno = 2
				Exit Sub
			End If
		Else
			If pModo = 1 Then
				oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 1)
				mvarRetorno = 2
				Exit Sub
			Else
				vInclui = 0
			End If
		End If

		If vInclui = 1 Then
			vSql = "INSERT INTO GRATIF_PESSOA"
			vSql = vSql & "(gpsCodPessoa,gpsCodTabela,gpsDataVigencia,gpsCodGratificacao,"
			vSql = vSql & "gpsCodRubrica) VALUES ("
			vSql = vSql & mgpsCodPessoa & ","
			vSql = vSql & "'" & Replace(mgpsCodTabela, "'", "''") & "',"
			vSql = vSql & oLib.CR_FormatDataEdit(mgpsDataVigencia, mvarTipoBanco, "") & ","
			vSql = vSql & "'" & Replace(mgpsCodGratificacao, "'", "''") & "',"
			vSql = vSql & mgpsCodRubrica & ")"
		Else
			vSql = "UPDATE GRATIF_PESSOA"
			' An update changes only the rubric; the four key columns identify the row and cannot
			' be changed here.
			vSql = vSql & " SET gpsCodRubrica=" & mgpsCodRubrica
			vSql = vSql & " WHERE gpsCodPessoa = " & mgpsCodPessoa
			vSql = vSql & " AND gpsCodTabela='" & Replace(mgpsCodTabela, "'", "''") & "'"
			vSql = vSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgpsDataVigencia, mvarTipoBanco)
			vSql = vSql & " AND gpsCodGratificacao='" & Replace(mgpsCodGratificacao, "'", "''") & "'"
		End If

		mvarCn.Execute(vSql, , -1)

		mvarRetorno = 0
Salva_Sai:
		Exit Sub

Salva_Err:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
		mvarRetorno = 2
		' Resume clears the pending error and leaves through the common exit.
		Resume Salva_Sai

	End Sub

	''' <summary>
	''' Copies the current row of mvarDset into the fields, mapping database nulls to 0 or an empty
	''' string, and sets Retorno to 0 on success.
	''' </summary>
	Private Sub sMoveDados()

		On Error GoTo MoveDados_Err

		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If

		' Testa então se chegou ao final
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If

		If IsDBNull(mvarDset.Fields("gpsCodPessoa").Value) Then
			mgpsCodPessoa = 0
		Else
			mgpsCodPessoa = mvarDset.Fields("gpsCodPessoa").Value
		End If

		If IsDBNull(mvarDset.Fields("gpsCodTabela").Value) Then
			mgpsCodTabela = ""
		Else
			mgpsCodTabela = mvarDset.Fields("gpsCodTabela").Value
		End If

		If IsDBNull(mvarDset.Fields("gpsDataVigencia").Value) Then
			mgpsDataVigencia = ""
		Else
			mgpsDataVigencia = mvarDset.Fields("gpsDataVigencia").Value
		End If

		If IsDBNull(mvarDset.Fields("gpsCodGratificacao").Value) Then
			mgpsCodGratificacao = ""
		Else
			mgpsCodGratificacao = mvarDset.Fields("gpsCodGratificacao").Value
		End If

		If IsDBNull(mvarDset.Fields("gpsCodRubrica").Value) Then
			mgpsCodRubrica = 0
		Else
			mgpsCodRubrica = mvarDset.Fields("gpsCodRubrica").Value
		End If

		mgvlValorGratif = oLib.CR_fFormataValor(mvarDset.Fields("gvlValorGratificacao").Value)
		' Concatenating with an empty string turns the field value into a String before it is
		' stored.
		mvarDenominacao = "" & mvarDset.Fields("gvlDenominacao").Value

		mvarRetorno = 0

MoveDados_Sai:
		Exit Sub

' After reporting the error, execution falls through to End Sub, so any fields already copied from
' this row keep their new values.
MoveDados_Err:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mvarRetorno = 2

	End Sub

	''' <summary>
	''' The affected-row count is not checked, so Retorno is 0 even when no row matched the key.
	''' </summary>
	Public Sub Exclui()

		Dim vSql As String
		On Error GoTo Exclui_Err

		vSql = "DELETE FROM GRATIF_PESSOA WHERE"
		vSql = vSql & " gpsCodPessoa = " & mgpsCodPessoa
		vSql = vSql & " AND gpsCodTabela='" & Replace(mgpsCodTabela, "'", "''") & "'"
		vSql = vSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgpsDataVigencia, mvarTipoBanco)
		vSql = vSql & " AND gpsCodGratificacao='" & Replace(mgpsCodGratificacao, "'", "''") & "'"

		mvarCn.Execute(vSql, , -1)

		mvarRetorno = 0
		Exit Sub

Exclui_Err:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mvarRetorno = 2

	End Sub

	''' <summary>
	''' Call this only after MontaSet has set Retorno to 0. It returns 1 once the rows run out, and
	''' errors are ignored because of Resume Next.
	''' </summary>
	Public Sub LeProximo()

		On Error Resume Next

		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			mvarDset.MoveNext()

			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				sMoveDados()
			End If
		End If

	End Sub

	Private Sub Class_Initialize_VB6()

	End Sub

	''' <summary>
	''' Closes only the recordset; the connection supplied through BD is left open.
	''' </summary>
	Private Sub Class_Terminate_VB6()

		On Error Resume Next

		If Not (mvarDset Is Nothing) Then
			mvarDset.Close()
		End If
		mvarDset = Nothing

	End Sub

	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub

	Public Sub Dispose() Implements System.IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub

	''' <summary>
	''' The disposing flag is ignored, and the same cleanup runs on every call.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
