''' <summary>
''' Represents one reference-table header row (company, group and table codes, description and
''' levels per class) and the CES_TABREF_* tables that hang off it, giving lookup, listing,
''' insert/update, effective-date handling and cascading delete. Callers set BD and TipoBanco first,
''' since MontaSet and BuscaChave refuse to run without them; Salva further depends on a prior
''' BuscaChave, whose flags choose between INSERT and UPDATE. MontaSet fills the shared recordset
''' mvarDset and loads its first row into the fields through sMoveDados, and LeProximo walks the
''' remaining rows. Results are reported through Retorno rather than exceptions, with 0 meaning
''' success.
''' </summary>
Friend Class o76TabSalRef
	Implements IDisposable

	''' <summary>
	''' Set by BuscaChave to whether the header row for the current codes exists; Salva uses it to
	''' pick INSERT or UPDATE.
	''' </summary>
	Dim mvarChaveExiste As Boolean = False
	''' <summary>
	''' True only after BuscaChave completed its query; Salva refuses to run while this is False, so
	''' BuscaChave must be called first.
	''' </summary>
	Dim mvarBuscaChave As Boolean = False
	Dim mvarCn As ADODB.Connection = Nothing
	''' <summary>
	''' Recordset shared by MontaSet, sMoveDados and LeProximo; it holds the cursor position between
	''' LeProximo calls.
	''' </summary>
	Dim mvarDset As ADODB.Recordset = Nothing
	''' <summary>
	''' Status of the last operation: 0 success, 1 no rows found, 2 or -1 error, and 45 or 15 from
	''' Salva when the requested mode does not match whether the key exists.
	''' </summary>
	Dim mvarRetorno As Short
	''' <summary>
	''' When True, MontaSet lists every table of the company and group; when False it filters by
	''' CodTabela as well.
	''' </summary>
	Dim mvarTotalSet As Boolean
	Dim mvarOrdemSet As Short
	''' <summary>
	''' -1 means not yet set; MontaSet and BuscaChave stop with an error while it stays -1. The
	''' value is also passed to the date-formatting calls and decides whether Exclui uses a
	''' transaction.
	''' </summary>
	Dim mvarTipoBanco As Short = -1
	Dim mCodEmpresa As String = ""
	Dim mCodGrupo As String = ""
	Dim mCodTabela As String = ""
	Dim mDenominacao As String = ""
	Dim mNroNiveisPorClasse As Short
    Dim mDataVigencia As Object									'Datas em geral
    Dim mAtiva As Short
	Dim mModoOperacao As Short									'Utilizado na rotina de exclusão de tabela referencia
	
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
			' Group and table codes are stored upper-cased, so every query built from them
			' compares against upper-case values.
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
	
	Public Property Denominacao() As String
		Get
			Denominacao = mDenominacao
		End Get
		Set(ByVal Value As String)
			mDenominacao = Value
		End Set
	End Property
	
	Public WriteOnly Property ModoOperacao() As Short
		Set(ByVal Value As Short)
			mModoOperacao = Value
		End Set
	End Property
	
	Public Property NroNiveisPorClasse() As Short
		Get
			NroNiveisPorClasse = mNroNiveisPorClasse
		End Get
		Set(ByVal Value As Short)
			mNroNiveisPorClasse = Value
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
	
	Public ReadOnly Property Ativa() As Short
		Get
			Ativa = mAtiva
		End Get
	End Property
	
	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			' Assigning the connection also switches TotalSet on, so a caller who wants a
			' single-table query must set TotalSet to False after setting BD.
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
	
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mvarOrdemSet = Value
		End Set
	End Property
	
	Public Sub MontaSet(ByVal pModo As crEnumTBRModoMontaSet)
		Dim Sql As String = ""
		Dim oSQL As CRSql80.CRSql
		
		On Error GoTo Trata_Erro
		
		' Both preconditions are checked before the recordset is touched, so a failed call leaves
		' any previous mvarDset in place.
		If mvarCn Is Nothing Then
			Call oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		If mvarTipoBanco = -1 Then
			Call oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mvarRetorno = 2
			Exit Sub
		End If
		
		mvarDset = Nothing
		mvarDset = New ADODB.Recordset
        
        ' Default mode reads header columns only; the other mode also joins the effective dates so
        ' that each header can appear once per date, newest date first within each table.
        Select Case pModo
            Case Is = crEnumTBRModoMontaSet.e1tbrPadrao
			Sql = "SELECT TH.* FROM CES_TABREF_HEADER TH"
			Sql = Sql & " WHERE TH.CodEmpresa =$[" & mCodEmpresa
			Sql = Sql & "] AND TH.CodGrupo =$[" & mCodGrupo & "]"
			' With TotalSet False the query is narrowed to the current CodTabela, so at most one
			' header row comes back.
			If Not mvarTotalSet Then
				Sql = Sql & " AND TH.CodTabela =$[" & mCodTabela & "]"
			Else
				Sql = Sql & " ORDER BY TH.CodTabela ASC"
			End If
            Case Else
			Sql = "SELECT TH.*, TV.DataVigencia,TV.Ativa "
			Sql = Sql & " FROM (CES_TABREF_HEADER TH LEFT JOIN CES_TABREF_VIGENCIA TV"
			Sql = Sql & "  ON (TH.CodEmpresa=TV.CodEmpresa NULL"
			Sql = Sql & " AND TH.CodGrupo=TV.CodGrupo NULL"
			Sql = Sql & " AND TH.CodTabela=TV.CodTabela NULL))"
			Sql = Sql & " WHERE TH.CodEmpresa =$[" & mCodEmpresa
			Sql = Sql & "] AND TH.CodGrupo =$[" & mCodGrupo
			Sql = Sql & "] ORDER BY TH.CodTabela ASC, TV.DataVigencia DESC"
		End Select
		
		oSQL = CR77Lib.oSQL
		
        ' The query text goes through CR_Traduz first; only when it returns True is the text from
        ' CR_SQLGerado executed, otherwise the error message and generated text are shown and
        ' Retorno becomes 2.
        If oSQL.CR_Traduz(Sql, False) Then
            mvarDset = mvarCn.Execute(CStr(oSQL.CR_SQLGerado), System.Reflection.Missing.Value, 0)
        Else
            Call oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "Método: MontaSet", 0)
            mvarRetorno = 2
            Exit Sub
        End If

        oSQL = Nothing

        ' An empty result leaves the fields untouched and sets Retorno to 1; otherwise the first
        ' row is copied into the fields.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDados(pModo)
        Exit Sub

		
Trata_Erro: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Fills pVetor with the Percentual values of the current table in NroParametro order and
	''' returns how many were read, 0 when none and -1 on error. The array is 1-based: three rows
	''' give pVetor(0 To 3) with the values in positions 1 to 3 and a return of 3.
	''' </summary>
	Public Function CarregaParametros(ByRef pVetor() As Double) As Short
		Dim Sql As String = ""
		Dim Rset As ADODB.Recordset
		Dim Indice As Short
		
		On Error GoTo trata_erro
		
		Sql = "SELECT Percentual FROM CES_TABREF_PARAMETRO"
		' The caller's array is cleared before querying, so old values never mix with new ones.
		VBLibrary.VB6ArrayMethods.Erase6(pVetor)
        Sql = Sql & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
        Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
        Sql = Sql & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		Sql = Sql & " ORDER BY NroParametro ASC"
		
		Rset = mvarCn.Execute(Sql, System.Reflection.Missing.Value, 0)
		
		If Rset.EOF Then
			CarregaParametros = 0
		Else
            Indice = 0
			Do While Not Rset.EOF
                Indice = Indice + 1
                ' The array grows by one element per row with Preserve, keeping earlier values;
                ' index 0 is never filled.
                ReDim Preserve pVetor(Indice)
                pVetor(Indice) = CDbl(Rset.Fields("Percentual").Value)
				Rset.MoveNext()
				' Yields to pending UI events on every row so long reads keep the interface
				' responsive.
				VBLibrary.VB6Methods.DoEvents6()
			Loop 
			CarregaParametros = Indice
		End If
		
ExitHandler: 
		Rset = Nothing
		Exit Function
		
trata_erro: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CarregaParametrosRTG", 0)
		CarregaParametros = -1
		Resume ExitHandler
	End Function

    ''' <summary>
    ''' Same 1-based filling and return convention as CarregaParametros, but for the ValorNivel
    ''' values of one class, restricted to the current DataVigencia, which must therefore be set
    ''' before the call.
    ''' </summary>
    Public Function CarregaNiveis(ByRef pVetor() As Double, ByVal PCodClasse As String) As Short
		Dim Sql As String = ""
		Dim Rset As ADODB.Recordset
		Dim Indice As Short
		
		On Error GoTo trata_erro
		
		Sql = "SELECT ValorNivel FROM CES_TABREF_NIVEL"
		VBLibrary.VB6ArrayMethods.Erase6(pVetor)
		Sql = Sql & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Sql = Sql & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
        Sql = Sql & " AND DataVigencia = " & oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
        Sql = Sql & " AND CodClasse ='" & SqlTexto(PCodClasse) & "'"
		Sql = Sql & " ORDER BY NroNivel ASC"
		
		Rset = mvarCn.Execute(Sql, System.Reflection.Missing.Value, 0)
		
		If Rset.EOF Then
			CarregaNiveis = 0
		Else
            Indice = 0
			Do While Not Rset.EOF
                Indice = Indice + 1
                ReDim Preserve pVetor(Indice)
                pVetor(Indice) = CDbl(Rset.Fields("ValorNivel").Value)
				Rset.MoveNext()
				VBLibrary.VB6Methods.DoEvents6()
			Loop 
			CarregaNiveis = Indice
		End If
		
ExitHandler: 
		Rset = Nothing
		Exit Function
		
trata_erro: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CarregaNiveis", 0)
		CarregaNiveis = -1
		Resume ExitHandler
	End Function
	
	''' <summary>
	''' Checks whether the header for the current company, group and table codes exists, records the
	''' answer for Salva and returns it. Returns False without querying when no connection or
	''' TipoBanco has been set.
	''' </summary>
	Public Function BuscaChave() As Boolean
		Dim Sql As String = ""
		
		On Error GoTo trata_erro
		
		If mvarCn Is Nothing Then
			Call oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
			mvarRetorno = 2
			Exit Function
		End If
		
		If mvarTipoBanco = -1 Then
			Call oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
			Exit Function
		End If
		
		Sql = "SELECT * FROM CES_TABREF_HEADER"
		Sql = Sql & " WHERE "
		Sql = Sql & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
		Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
		Sql = Sql & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
		
		' Only the emptiness of the result matters here; no fields are read from it.
		If mvarCn.Execute(CStr(Sql), System.Reflection.Missing.Value, 0).EOF Then
			mvarChaveExiste = False
			BuscaChave = False
		Else
			mvarChaveExiste = True
			BuscaChave = True
		End If
		
		mvarBuscaChave = True
		
ExitHandler: 
		Exit Function
		
trata_erro: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
		' On error the search counts as not done, so a following Salva will refuse to write.
		mvarBuscaChave = False
		BuscaChave = False
		Resume ExitHandler
	End Function
	
    ''' <summary>
    ''' Adds each effective date of the current table to the combo box as dd/mm/yyyy, newest first,
    ''' storing the Ativa flag in ItemData. Retorno is 0 when dates were added, 1 when there are
    ''' none and -1 on error.
    ''' </summary>
    Public Sub CarregaDatas(ByRef pLista As VBLibrary.VB6ComboBox)
        Dim Sql As String = ""
        Dim rs As ADODB.Recordset

        On Error GoTo trata_erro

        Sql = "SELECT * FROM CES_TABREF_VIGENCIA"
        Sql = Sql + " WHERE CodEmpresa = '" & SqlTexto(mCodEmpresa) & "' "
        Sql = Sql + " AND CodGrupo='" & SqlTexto(mCodGrupo) & "'"
        Sql = Sql + " AND CodTabela='" & SqlTexto(mCodTabela) & "'"
        Sql = Sql + " ORDER BY DataVigencia DESC"

        rs = mvarCn.Execute(Sql, System.Reflection.Missing.Value, 0)

        If rs.EOF Then
            mvarRetorno = 1
            GoTo FechaRecordset
        End If

        Do While Not rs.EOF
            pLista.AddItem(VBLibrary.VB6Methods.Format6(rs.Fields("DataVigencia").Value, "dd/mm/yyyy", 0, 0), -1)
            ' Prefixing "0" turns a null Ativa into "0" and leaves real values numerically equal,
            ' e.g. "1" becomes "01", which converts to 1.
            pLista.ItemData(pLista.NewIndex) = 0 & rs.Fields("Ativa").Value
            rs.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        mvarRetorno = 0

FechaRecordset:
        rs = Nothing

        Exit Sub

trata_erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CarregaDatas", 0)
        mvarRetorno = -1
        Resume FechaRecordset
    End Sub

    ''' <summary>
    ''' Makes the current DataVigencia the active date. It fails with message 45 and Retorno 2 when
    ''' that date is not registered for the table.
    ''' </summary>
    Public Sub SetaVigencia()
        Dim sqlstring As String

        On Error GoTo trata_erro

        sqlstring = "SELECT * FROM CES_TABREF_VIGENCIA"
        sqlstring = sqlstring + " WHERE CodEmpresa = '" & SqlTexto(mCodEmpresa) & "'"
        sqlstring = sqlstring + " AND CodGrupo='" & SqlTexto(mCodGrupo) & "'"
        sqlstring = sqlstring + " AND CodTabela='" & SqlTexto(mCodTabela) & "'"
        sqlstring = sqlstring + " AND DataVigencia=" & oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
        If mvarCn.Execute(sqlstring, System.Reflection.Missing.Value, 0).EOF Then
            Call oErr.CR_Msg(45, 16, "Método: SetaVigencia")
            mvarRetorno = 2
            Exit Sub
        End If

        ' This clear is filtered only by company and group, so Ativa goes to 0 on every table of
        ' the group before the single matching row is set to 1 below.
        sqlstring = "UPDATE CES_TABREF_VIGENCIA"
        sqlstring = sqlstring + " SET Ativa=0"
        sqlstring = sqlstring + " WHERE CodEmpresa = '" & SqlTexto(mCodEmpresa) & "' "
        sqlstring = sqlstring + " AND CodGrupo='" & SqlTexto(mCodGrupo) & "'"
        mvarCn.Execute(sqlstring, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)


        sqlstring = "UPDATE CES_TABREF_VIGENCIA"
        sqlstring = sqlstring + " SET Ativa=1"
        sqlstring = sqlstring + " WHERE CodEmpresa = '" & SqlTexto(mCodEmpresa) & "' "
        sqlstring = sqlstring + " AND CodGrupo='" & SqlTexto(mCodGrupo) & "'"
        sqlstring = sqlstring + " AND CodTabela='" & SqlTexto(mCodTabela) & "'"
        sqlstring = sqlstring + " AND DataVigencia=" & oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
        mvarCn.Execute(sqlstring, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)

        mvarRetorno = 0

        Exit Sub

trata_erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: SetaVigencia", 0)
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Registers DataVigencia as a new effective date for the current table; an existing identical
    ''' date shows message 452 and gives Retorno 2 instead of inserting.
    ''' </summary>
    Public Sub IncluiVigencia()
        Dim sqlstring As String = ""
        Dim rs As ADODB.Recordset

        On Error GoTo trata_erro

        sqlstring = "SELECT * FROM CES_TABREF_VIGENCIA"
        sqlstring = sqlstring + " WHERE CodEmpresa = '" & SqlTexto(mCodEmpresa) & "'"
        sqlstring = sqlstring + " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
        sqlstring = sqlstring + " AND CodTabela='" & SqlTexto(mCodTabela) & "'"
        sqlstring = sqlstring + " AND DataVigencia=" & oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
        rs = mvarCn.Execute(sqlstring, System.Reflection.Missing.Value, 0)
        If Not rs.EOF Then
            Call oErr.CR_Msg(452, 64, "Método: IncluiVigencia")
            mvarRetorno = 2
        Else
            ' Ativa is not in the column list, so the new row gets whatever the database assigns
            ' and is not made active here; SetaVigencia does that.
            sqlstring = "INSERT INTO CES_TABREF_VIGENCIA (CodEmpresa,CodGrupo,CodTabela,DataVigencia)"
            sqlstring = sqlstring + " VALUES("
            sqlstring = sqlstring + "'" & SqlTexto(mCodEmpresa) & "',"
            sqlstring = sqlstring + "'" & SqlTexto(mCodGrupo) & "',"
            sqlstring = sqlstring + "'" & SqlTexto(mCodTabela) & "',"
            ' The insert formats the date with CR_FormatDataEdit, while the lookup above uses
            ' CR_FormatData.
            sqlstring = sqlstring + oLib.CR_FormatDataEdit(CStr(mDataVigencia), mvarTipoBanco, "") & ")"
            mvarCn.Execute(sqlstring, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)
            mvarRetorno = 0
        End If

        If Not rs Is Nothing Then rs.Close()
        rs = Nothing

        Exit Sub

trata_erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: IncluiVigencia", 0)
        mvarRetorno = 2
        If Not rs Is Nothing Then
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End If
        rs = Nothing
    End Sub

    ''' <summary>
    ''' pModo 1 asks for an insert and any other value for an update. Calling with 1 on an existing
    ''' key gives Retorno 15, and any other value on a missing key gives 45, with nothing written in
    ''' either case.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        Dim Sql As String = ""
        Dim pOpcao As Short

        On Error GoTo Trata_Erro

        If Not mvarBuscaChave Then
            Call oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        If Not mvarChaveExiste Then
            If pModo = 1 Then
                pOpcao = 1
            Else
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo <> 1 Then
                pOpcao = 0
            Else
                mvarRetorno = 15
                Exit Sub
            End If
        End If

' Also the re-entry point for the error handler: when the error dialog returns 4 the statement is
' rebuilt and executed again.
Grava_Registro:
        If pOpcao = 1 Then
            Sql = "INSERT INTO CES_TABREF_HEADER("
            Sql = Sql & "CodEmpresa,"
            Sql = Sql & "CodGrupo,"
            Sql = Sql & "CodTabela,"
            Sql = Sql & "Denominacao,"
            Sql = Sql & "NroNiveisPorClasse)"
            Sql = Sql & " VALUES ("
            Sql = Sql & "'" & SqlTexto(mCodEmpresa) & "',"
            Sql = Sql & "'" & SqlTexto(mCodGrupo) & "',"
            Sql = Sql & "'" & SqlTexto(mCodTabela) & "',"
            ' The description goes through CR_fCheckTexto instead of SqlTexto before being placed
            ' inside quotes.
            Sql = Sql & "'" & oLib.CR_fCheckTexto(mDenominacao) & "',"
            Sql = Sql & CStr(mNroNiveisPorClasse) & ")"
        Else
            Sql = "UPDATE CES_TABREF_HEADER SET "
            Sql = Sql & "Denominacao ='" & oLib.CR_fCheckTexto(mDenominacao) & "',"
            Sql = Sql & "NroNiveisPorClasse = " & CStr(mNroNiveisPorClasse)
            Sql = Sql & " WHERE "
            Sql = Sql & " CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
            Sql = Sql & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
            Sql = Sql & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
        End If

        mvarCn.Execute(Sql, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)

        mvarRetorno = 0

Fim_Salva:
        Exit Sub

Trata_Erro:
        ' Only a dialog result of 4 retries; any other answer ends with Retorno 2.
        Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
            Case Is = 4
                Resume Grava_Registro
        End Select
        mvarRetorno = 2
        Resume Fim_Salva
    End Sub

	''' <summary>
	''' Copies the current recordset row into the fields, replacing nulls with empty strings or
	''' zero. It sets Retorno to 1 when there is no recordset or it is at EOF, and to 0 after a
	''' successful copy.
	''' </summary>
	Private Sub sMoveDados(ByVal pModo As crEnumTBRModoMontaSet)
		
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
		
		If IsDBNull(mvarDset.Fields("Denominacao").Value) Then
			mDenominacao = ""
		Else
			mDenominacao = mvarDset.Fields("Denominacao").Value
		End If
		
		If IsDBNull(mvarDset.Fields("NroNiveisPorClasse").Value) Then
			mNroNiveisPorClasse = 0
		Else
			mNroNiveisPorClasse = mvarDset.Fields("NroNiveisPorClasse").Value
		End If
		
        ' Date and Ativa columns exist only in the joined query, so they are read only in that
        ' mode; a null date becomes an empty string and a null Ativa becomes 0 through the
        ' concatenations.
        If pModo = crEnumTBRModoMontaSet.e1tbrComDatas Then
            mDataVigencia = "" & mvarDset.Fields("DataVigencia").Value
            mAtiva = 0 & mvarDset.Fields("Ativa").Value
        End If

		
		mvarRetorno = 0
		
		Exit Sub
		
Trata_Erro: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Deletes the current table's data in one transaction except when TipoBanco is 2, where the
	''' statements run without one. ModoOperacao 0 also deletes the header; ModoOperacao 1 with a
	''' valid DataVigencia limits the date and level deletes to that single date. In all other cases
	''' every date and level row of the table is removed.
	''' </summary>
	Public Sub Exclui()
		Dim Sql As String = ""

        On Error GoTo Trata_Erro

        If mvarTipoBanco <> 2 Then mvarCn.BeginTrans()

        Sql = "DELETE FROM CES_TABREF_HEADER"
        Sql = Sql & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
        Sql = Sql & " AND CodGrupo = '" & SqlTexto(mCodGrupo) & "'"
        Sql = Sql & " AND CodTabela = '" & SqlTexto(mCodTabela) & "'"

        ' With ModoOperacao 1 the header row is kept, so only dependent rows are removed.
        If mModoOperacao = 0 Then
            mvarCn.Execute(Sql, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)
        End If

        Sql = "DELETE FROM CES_TABREF_VIGENCIA"
        Sql = Sql & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
        Sql = Sql & " AND CodGrupo = '" & SqlTexto(mCodGrupo) & "'"
        Sql = Sql & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"

        ' If ModoOperacao is 1 but DataVigencia is not a valid date, the filter is skipped and all
        ' dates of the table are deleted.
        If mModoOperacao = 1 And VBLibrary.VB6Methods.IsDate6(mDataVigencia) Then
            Sql = Sql & " AND  DataVigencia =" & oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
        End If

        mvarCn.Execute(Sql, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)

        Sql = "DELETE FROM CES_TABREF_NIVEL"
        Sql = Sql & " WHERE CodEmpresa ='" & SqlTexto(mCodEmpresa) & "'"
        Sql = Sql & " AND CodGrupo = '" & SqlTexto(mCodGrupo) & "'"
        Sql = Sql & " AND CodTabela ='" & SqlTexto(mCodTabela) & "'"
        If mModoOperacao = 1 And VBLibrary.VB6Methods.IsDate6(mDataVigencia) Then
            Sql = Sql & " AND  DataVigencia =" & oLib.CR_FormatData(CStr(mDataVigencia), mvarTipoBanco)
        End If
        mvarCn.Execute(Sql, System.Reflection.Missing.Value, ADODB.CommandTypeEnum.adCmdUnspecified)

        ' The commit comes only after all three deletes, so a failure in any of them reaches the
        ' rollback in the handler.
        If mvarTipoBanco <> 2 Then mvarCn.CommitTrans()

        mvarRetorno = 0
Fim_Exclui:

        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)

        ' Rollback is skipped under the same condition as BeginTrans, so it only undoes a
        ' transaction this method opened.
        If mvarTipoBanco <> 2 Then mvarCn.RollbackTrans()

        mvarRetorno = 2

    End Sub
	
	''' <summary>
	''' Moves mvarDset to the next row and loads it through sMoveDados, or sets Retorno to 1 at the
	''' end. pModo should match the mode used by MontaSet so the date columns exist when requested.
	''' Runtime errors here are skipped, not reported.
	''' </summary>
	Public Sub LeProximo(ByVal pModo As crEnumTBRModoMontaSet)
		
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			mvarDset.MoveNext()
			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				Call sMoveDados(pModo)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. a'b becomes a''b.
    ''' </summary>
    Private Function SqlTexto(ByVal pValor As String) As String
        SqlTexto = Replace(pValor, "'", "''")
    End Function
	
    Private Sub Class_Initialize_VB6()
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Only releases the recordset reference; the connection given through BD is left as it is.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mvarDset = Nothing
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
