Option Explicit On

''' <summary>
''' Maps one row of the HEADCOUNT table onto properties: four key columns (cghCodEmpresa,
''' cghNroFilial, cghCodLotacao, cghCodPessoa) and five counts. Each statement is built as text with
''' $[...] around strings and % before numbers, passed to CR_Traduz, and only the text in
''' CR_SQLGerado is executed on the connection given through BDConexao. Outcomes are reported
''' through Retorno or a Boolean result rather than by raising errors to the caller.
''' </summary>
Friend Class o76HeadCount

  Implements IDisposable
  'local variable(s) to hold property value(s)
  '* Nome da Classe no Banco Relacional
  Private Const ctObj As String = "o76HeadCount"


  'Consistências na definição da Classe
  Private mChaveExiste As Boolean
  ''' <summary>
  ''' Set to True only after BuscaChave finishes its query; Salva refuses to run while it is False,
  ''' so BuscaChave must come before the first save.
  ''' </summary>
  Private mBuscaChave As Boolean
  ''' <summary>
  ''' Assigned only through BDConexao; every method that runs SQL uses it, and MontaSet and
  ''' BuscaChave stop with error 1002 while it is Nothing.
  ''' </summary>
  Private mCnx As ADODB.Connection
  ''' <summary>
  ''' Kept open between MontaSet and LeProximo so matching rows can be read one at a time; it is
  ''' replaced on each MontaSet and closed on disposal.
  ''' </summary>
  Private mDset As ADODB.Recordset

  'Tratamento de Retornos:
  '0 - Sem erro
  '1 - Sem dados
  '2 - Sem sucesso
  Private mRetorno As Short

  Private mTotalSet As Boolean
  Private mOrdemSet As Short

  'Tipo Banco de Dados: 0 = SQL Server, 1 = Unify Ingres, 2 = Oracle
  Private mTipoBanco As Short


  '
  ' ###  VARIÁVEIS  ###
  '
  Private mcghCodEmpresa As String    '/* cghCodEmpresa char(5) não nulo ['01'] */
  ''' <summary>
  ''' The key fields serve both as filters for reads and as values for writes, and sMoveDados
  ''' overwrites them with the row it loads.
  ''' </summary>
  Private mcghNroFilial As Short      '/* cghNroFilial smallint não nulo ['1'] */
  Private mcghCodLotacao As String    '/* cghCodLotacao varchar(10) não nulo ['10'] */
  Private mcghCodPessoa As Integer    '/* cghCodPessoa int não nulo
  Private mcghQtdAtivos As Integer    '/* cghQtdAtivos int não nulo ['0']
  Private mcghQtdAfastados As Integer '/* cghQtdAfastados int não nulo ['0']
  Private mcghQtdAdmitidos As Integer '/* cghQtdAdmitidos int não nulo ['0']
  Private mcghQtdDemitidos As Integer '/* cghQtdDemitidos int não nulo ['0']
  Private mcghQtdEspontanea As Integer '/* cghQtdEspontanea int não nulo ['0']

  ''' <summary>
  ''' Chooses the single count column that an UPDATE in Salva writes: 1 ativos, 2 afastados, 3
  ''' admitidos, 4 demitidos, 5 espontanea; the other counts in the row keep their stored values.
  ''' </summary>
  Private mTpAtl As Short


  Public Property CodEmpresa() As String
    Get
      CodEmpresa = mcghCodEmpresa
    End Get
    Set(Value As String)
      mcghCodEmpresa = Value
    End Set
  End Property

  ''' <summary>
  ''' Deletes every row of HEADCOUNT because the statement has no WHERE clause; errors are reported
  ''' under the same "Exclui" label that Exclui uses.
  ''' </summary>
  Public Sub ExcluiGeral()
    On Error GoTo Trata_Erro
    Dim sSql As String
    Dim oSql As CRSql80.CRSql

    '- Monta SQL
    sSql = "DELETE FROM HEADCOUNT"

    '- Traduz o SQL para o banco de conexão
    oSql = CR77Lib.oSQL
    ' CR_Traduz returns False when it cannot convert the text; the generated SQL is then shown
    ' with the message and nothing is executed.
    If oSql.CR_Traduz(sSql, False) Then
      mCnx.Execute(oSql.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

    Else  '- Erro ao Traduzir SQL
      Call oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbCrLf & oSql.CR_SQLGerado, MsgBoxStyle.Critical, "Método: Exclui", 0)
      mRetorno = 2
      Exit Sub
    End If
    oSql = Nothing

    mRetorno = 0
    Exit Sub

Trata_Erro:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: Exclui", 0)
    mRetorno = 2
    Exit Sub
  End Sub

  Public Property NroFilial() As Short
    Get
      NroFilial = mcghNroFilial
    End Get
    Set(Value As Short)
      mcghNroFilial = Value
    End Set
  End Property

  Public Property CodLotacao() As String
    Get
      CodLotacao = mcghCodLotacao
    End Get
    Set(Value As String)
      mcghCodLotacao = Value
    End Set
  End Property

  Public Property CodPessoa() As Integer
    Get
      CodPessoa = mcghCodPessoa
    End Get
    Set(Value As Integer)
      mcghCodPessoa = Value
    End Set
  End Property

  Public Property QtdAtivos() As Integer
    Get
      QtdAtivos = mcghQtdAtivos
    End Get
    Set(Value As Integer)
      mcghQtdAtivos = Value
    End Set
  End Property

  Public Property QtdAfastados() As Integer
    Get
      QtdAfastados = mcghQtdAfastados
    End Get
    Set(Value As Integer)
      mcghQtdAfastados = Value
    End Set
  End Property

  Public Property QtdAdmitidos() As Integer
    Get
      QtdAdmitidos = mcghQtdAdmitidos
    End Get
    Set(Value As Integer)
      mcghQtdAdmitidos = Value
    End Set
  End Property

  Public Property QtdDemitidos() As Integer
    Get
      QtdDemitidos = mcghQtdDemitidos
    End Get
    Set(Value As Integer)
      mcghQtdDemitidos = Value
    End Set
  End Property

  Public Property QtdEspontanea() As Integer
    Get
      QtdEspontanea = mcghQtdEspontanea
    End Get
    Set(Value As Integer)
      mcghQtdEspontanea = Value
    End Set
  End Property

  '****************** CONEXAO

  'Diversos
  Public Property BDConexao() As ADODB.Connection
    Get
      BDConexao = mCnx
    End Get
    Set(Value As ADODB.Connection)
      ' The new ConnectionClass is replaced at once by Value, so the object ends up holding the
      ' caller's connection; this class never opens or closes it.
      mCnx = New ADODB.ConnectionClass

      mCnx = Value
      mTotalSet = True

    End Set
  End Property

  ''' <summary>
  ''' 0 success, 1 no row, 2 failure, as left by the last MontaSet, LeProximo, Salva, Exclui or
  ''' ExcluiGeral; BuscaChave reports through its return value and does not touch this field.
  ''' </summary>
  Public ReadOnly Property Retorno() As Short
    Get
      Retorno = mRetorno
    End Get
  End Property

  Public WriteOnly Property TotalSet() As Boolean
    Set(Value As Boolean)
      mTotalSet = Value
    End Set
  End Property

  ''' <summary>
  ''' Must hold a value other than -1 before MontaSet or BuscaChave will run; New starts it at -1,
  ''' which both methods reject with error 1020.
  ''' </summary>
  Public WriteOnly Property BDClasse() As Short
    Set(Value As Short)
      mTipoBanco = Value
    End Set
  End Property

  Public WriteOnly Property OrdemSet() As Short
    Set(Value As Short)
      mOrdemSet = Value
    End Set
  End Property

  ''' <summary>
  ''' The SELECT matches all nine columns, not just the key, so the count properties must equal the
  ''' stored values for a row to come back. For example, with key 01/1/10/5 and a stored
  ''' cghQtdAtivos of 3, leaving QtdAtivos at 0 finds no row and sets Retorno to 1. The first match
  ''' is copied into the properties, and LeProximo reads the rest.
  ''' </summary>
  Public Sub MontaSet()
    On Error GoTo Trata_Erro
    Dim sSQL As String
    Dim oSql As CRSql80.CRSql

    sSQL = ""

    If mCnx Is Nothing Then
      Call oErr.CR_ExibeErros(1002, "", MsgBoxStyle.Critical, "Método: MontaSet", 1)
      mRetorno = 2
      Exit Sub
    End If

    'Testar tipo de banco (*_SQL)*
    If mTipoBanco = -1 Then
      Call oErr.CR_ExibeErros(1020, "", MsgBoxStyle.Critical, "Método: MontaSet", 1)
      mRetorno = 2
      Exit Sub
    End If

    ' Closes any recordset left from an earlier call before replacing it, so repeated calls do not
    ' leave one open.
    If Not mDset Is Nothing AndAlso mDset.State <> ADODB.ObjectStateEnum.adStateClosed Then mDset.Close()
    mDset = Nothing
    mDset = New ADODB.RecordsetClass

    'Montagem da SQL
    sSQL = "SELECT * FROM HEADCOUNT"
    sSQL = sSQL & " WHERE "

    '(cghCodEmpresa char(5) não nulo ['01']
    sSQL = sSQL & " cghCodEmpresa =$[" & mcghCodEmpresa & "]"

    '(cghNroFilial smallint não nulo ['1']
    sSQL = sSQL & " AND cghNroFilial = %" & CStr(mcghNroFilial)

    '(cghCodLotacao varchar(10) não nulo ['10']
    sSQL = sSQL & " AND cghCodLotacao =$[" & mcghCodLotacao & "]"

    '(cghCodPessoa int não nulo
    sSQL = sSQL & " AND cghCodPessoa = %" & CStr(mcghCodPessoa)

    '(cghQtdAtivos int não nulo ['0']
    sSQL = sSQL & " AND cghQtdAtivos = %" & CStr(mcghQtdAtivos)

    '(cghQtdAfastados int não nulo ['0']
    sSQL = sSQL & " AND cghQtdAfastados = %" & CStr(mcghQtdAfastados)

    '(cghQtdAdmitidos int não nulo ['0']
    sSQL = sSQL & " AND cghQtdAdmitidos = %" & CStr(mcghQtdAdmitidos)

    '(cghQtdDemitidos int não nulo ['0']
    sSQL = sSQL & " AND cghQtdDemitidos = %" & CStr(mcghQtdDemitidos)

    '(cghQtdEspontanea int não nulo ['0']
    sSQL = sSQL & " AND cghQtdEspontanea = %" & CStr(mcghQtdEspontanea)

    oSql = CR77Lib.oSQL
    If oSql.CR_Traduz(sSQL, False) Then
      ' The recordset returned by Execute replaces the empty one created above and stays open for
      ' LeProximo.
      mDset = mCnx.Execute(oSql.CR_SQLGerado, , 0)

    Else  '- Erro ao Traduzir SQL
      Call oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbCrLf & oSql.CR_SQLGerado, MsgBoxStyle.Critical, "Método: MontaSet", 0)
      mRetorno = 2
      Exit Sub
    End If
    oSql = Nothing

    ' When nothing matches, Retorno becomes 1 and the properties keep the filter values they
    ' already had.
    If mDset.EOF Then mRetorno = 1 : Exit Sub

    sMoveDados()
    Exit Sub

Trata_Erro:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: MontaSet", 0)
    mRetorno = 2
    Exit Sub
  End Sub

  ''' <summary>
  ''' Checks whether a row exists for the four key properties and records the answer in
  ''' mChaveExiste, which decides between INSERT and UPDATE in Salva. It returns True only when a
  ''' row was found. A translation failure or runtime error also returns False but leaves
  ''' mBuscaChave False, so Salva will still refuse to run.
  ''' </summary>
  Public Function BuscaChave() As Boolean
    On Error GoTo Trata_Erro
    Dim sSQL As String
    Dim bRetorno As Boolean
    Dim oSql As CRSql80.CRSql
    Dim oDset As ADODB.Recordset

    sSQL = ""
    mBuscaChave = False
    bRetorno = False

    '- Testar conexão com o banco
    If mCnx Is Nothing Then
      Call oErr.CR_ExibeErros(1002, "", MsgBoxStyle.Critical, "Método: BuscaChave", 1)
      BuscaChave = bRetorno
      Exit Function
    End If

    '- Testar tipo de banco (*_SQL)*
    If mTipoBanco = -1 Then
      Call oErr.CR_ExibeErros(1020, "", MsgBoxStyle.Critical, "Método: BuscaChave", 1)
      BuscaChave = bRetorno
      Exit Function
    End If

    sSQL = "SELECT * FROM HEADCOUNT"
    sSQL = sSQL & " WHERE "

    '(cghCodEmpresa char(5) não nulo ['01']
    sSQL = sSQL & " cghCodEmpresa =$[" & mcghCodEmpresa & "]"

    '(cghNroFilial smallint não nulo ['1']
    sSQL = sSQL & " AND cghNroFilial = %" & CStr(mcghNroFilial)

    '(cghCodLotacao varchar(10) não nulo ['10']
    sSQL = sSQL & " AND cghCodLotacao =$[" & mcghCodLotacao & "]"

    '(cghCodPessoa int não nulo
    sSQL = sSQL & " AND cghCodPessoa = %" & CStr(mcghCodPessoa)

    oSql = CR77Lib.oSQL
    If oSql.CR_Traduz(sSQL, False) Then
      oDset = mCnx.Execute(oSql.CR_SQLGerado, , 0)

    Else  '- Erro ao Traduzir SQL
      Call oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbCrLf & oSql.CR_SQLGerado, MsgBoxStyle.Critical, "Método: BuscaChave", 0)
      ' Jumps to Fechar with mBuscaChave still False from the start of the method.
      GoTo Fechar
    End If
    oSql = Nothing

    ' A non-empty result means the key is taken, so Salva will update rather than insert.
    If oDset.EOF Then
      mChaveExiste = False
      bRetorno = False
    Else
      mChaveExiste = True
      bRetorno = True
    End If

    mBuscaChave = True

Fechar:
    ' Reached after the query on the success path, on a translation failure, and from Trata_Erro
    ' through Resume, so the local recordset is closed on each of them.
    If Not oDset Is Nothing AndAlso oDset.State <> ADODB.ObjectStateEnum.adStateClosed Then oDset.Close()
    oDset = Nothing
    BuscaChave = bRetorno
    Exit Function

Trata_Erro:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: BuscaChave", 0)
    mBuscaChave = False
    bRetorno = False
    Resume Fechar
  End Function

  ''' <summary>
  ''' Inserts all nine columns when BuscaChave found no row; otherwise it updates one count column
  ''' chosen by TpAtl. Neither flag is refreshed here, so after an insert a repeated call still
  ''' takes the INSERT path unless BuscaChave runs again.
  ''' </summary>
  Public Sub Salva()
    On Error GoTo Trata_Erro
    Dim iTipoInsercao As Short
    Dim sSQL As String
    Dim oSql As CRSql80.CRSql

    sSQL = ""

    '- Verificações anteriores
    If Not mBuscaChave Then
      Call oErr.CR_ExibeErros(1024, "", MsgBoxStyle.Critical, "Método: Salva", 1)
      mRetorno = 2
      Exit Sub
    End If

    If Not mChaveExiste Then
      iTipoInsercao = 1    'Inserção
    Else
      iTipoInsercao = 0    'Atualização
    End If
' Target of the retry in Trata_Erro; the statement is rebuilt from the current property values
' each time it is reached.
RetryPoint:
    If iTipoInsercao = 1 Then
      sSQL = "INSERT INTO HEADCOUNT("
      sSQL = sSQL & "cghCodEmpresa,"
      sSQL = sSQL & "cghNroFilial,"
      sSQL = sSQL & "cghCodLotacao,"
      sSQL = sSQL & "cghCodPessoa,"
      sSQL = sSQL & "cghQtdAtivos,"
      sSQL = sSQL & "cghQtdAfastados,"
      sSQL = sSQL & "cghQtdAdmitidos,"
      sSQL = sSQL & "cghQtdDemitidos,"
      sSQL = sSQL & "cghQtdEspontanea)"
      sSQL = sSQL & " VALUES ("
      '(cghCodEmpresa char(5) não nulo ['01']
      sSQL = sSQL & "$[" & mcghCodEmpresa & "],"
      '(cghNroFilial smallint não nulo ['1']
      sSQL = sSQL & "%" & CStr(mcghNroFilial) & ","
      '(cghCodLotacao varchar(10) não nulo ['10']
      sSQL = sSQL & "$[" & mcghCodLotacao & "],"
      '(cghCodPessoa int não nulo
      sSQL = sSQL & "%" & CStr(mcghCodPessoa) & ","
      '(cghQtdAtivos int não nulo ['0']
      sSQL = sSQL & "%" & CStr(mcghQtdAtivos) & ","
      '(cghQtdAfastados int não nulo ['0']
      sSQL = sSQL & "%" & CStr(mcghQtdAfastados) & ","
      '(cghQtdAdmitidos int não nulo ['0']
      sSQL = sSQL & "%" & CStr(mcghQtdAdmitidos) & ","
      '(cghQtdDemitidos int não nulo ['0']
      sSQL = sSQL & "%" & CStr(mcghQtdDemitidos) & ","
      '(cghQtdEspontanea int não nulo ['0']
      sSQL = sSQL & "%" & CStr(mcghQtdEspontanea) & ")"
    Else
      sSQL = "UPDATE HEADCOUNT SET "

      If mTpAtl = 1 Then
        sSQL = sSQL & "cghQtdAtivos = %" & CStr(mcghQtdAtivos)

      ElseIf mTpAtl = 2 Then
        sSQL = sSQL & "cghQtdAfastados = %" & CStr(mcghQtdAfastados)

      ElseIf mTpAtl = 3 Then
        sSQL = sSQL & "cghQtdAdmitidos = %" & CStr(mcghQtdAdmitidos)

      ElseIf mTpAtl = 4 Then
        sSQL = sSQL & "cghQtdDemitidos = %" & CStr(mcghQtdDemitidos)

      ElseIf mTpAtl = 5 Then
        sSQL = sSQL & "cghQtdEspontanea = %" & CStr(mcghQtdEspontanea)
      End If

      ' The UPDATE filters on the four key columns only, unlike MontaSet, so the current count
      ' properties need not match the stored row.
      sSQL = sSQL & " WHERE "

      '(cghCodEmpresa char(5) não nulo ['01']
      sSQL = sSQL & " cghCodEmpresa =$[" & mcghCodEmpresa & "]"

      '(cghNroFilial smallint não nulo ['1']
      sSQL = sSQL & " AND cghNroFilial = %" & CStr(mcghNroFilial)

      '(cghCodLotacao varchar(10) não nulo ['10']
      sSQL = sSQL & " AND cghCodLotacao =$[" & mcghCodLotacao & "]"

      '(cghCodPessoa int não nulo
      sSQL = sSQL & " AND cghCodPessoa = %" & CStr(mcghCodPessoa)
    End If

    '- Traduz o SQL para o banco de conexão
    oSql = CR77Lib.oSQL
    If oSql.CR_Traduz(sSQL, False) Then
      mCnx.Execute(oSql.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

    Else  '- Erro ao Traduzir SQL
      Call oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbCrLf & oSql.CR_SQLGerado, MsgBoxStyle.Critical, "Método: Salva", 0)
      mRetorno = 2
      Exit Sub
    End If
    oSql = Nothing

    mRetorno = 0

Fechar:
    Exit Sub

Trata_Erro:
    ' When CR_ExibeErros returns 4, control goes back to RetryPoint and the statement is rebuilt
    ' and executed again; any other answer sets Retorno to 2.
    If oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: Salva", 0) = 4 Then Resume RetryPoint
    mRetorno = 2
    Resume Fechar
  End Sub

  Public WriteOnly Property TpAtl() As Short
    Set(Value As Short)
      mTpAtl = Value
    End Set
  End Property

  ''' <summary>
  ''' Copies the current recordset row into the fields, turning database NULL into "" for text and 0
  ''' for numbers. A value out of range for its target, such as a cghNroFilial above 32767 for
  ''' CShort, raises an error that sets Retorno to 2.
  ''' </summary>
  Private Sub sMoveDados()
    On Error GoTo Trata_Erro

    If mDset Is Nothing Then
      mRetorno = 1
      Exit Sub
    End If

    If mDset.EOF Then
      mRetorno = 1
      Exit Sub
    End If

    If IsDBNull(mDset.Fields("cghCodEmpresa").Value) Then
      mcghCodEmpresa = ""
    Else
      mcghCodEmpresa = CStr(mDset.Fields("cghCodEmpresa").Value)
    End If

    If IsDBNull(mDset.Fields("cghNroFilial").Value) Then
      mcghNroFilial = 0
    Else
      mcghNroFilial = CShort(mDset.Fields("cghNroFilial").Value)
    End If

    If IsDBNull(mDset.Fields("cghCodLotacao").Value) Then
      mcghCodLotacao = ""
    Else
      mcghCodLotacao = CStr(mDset.Fields("cghCodLotacao").Value)
    End If

    If IsDBNull(mDset.Fields("cghCodPessoa").Value) Then
      mcghCodPessoa = 0
    Else
      mcghCodPessoa = CInt(mDset.Fields("cghCodPessoa").Value)
    End If

    If IsDBNull(mDset.Fields("cghQtdAtivos").Value) Then
      mcghQtdAtivos = 0
    Else
      mcghQtdAtivos = CInt(mDset.Fields("cghQtdAtivos").Value)
    End If

    If IsDBNull(mDset.Fields("cghQtdAfastados").Value) Then
      mcghQtdAfastados = 0
    Else
      mcghQtdAfastados = CInt(mDset.Fields("cghQtdAfastados").Value)
    End If

    If IsDBNull(mDset.Fields("cghQtdAdmitidos").Value) Then
      mcghQtdAdmitidos = 0
    Else
      mcghQtdAdmitidos = CInt(mDset.Fields("cghQtdAdmitidos").Value)
    End If

    If IsDBNull(mDset.Fields("cghQtdDemitidos").Value) Then
      mcghQtdDemitidos = 0
    Else
      mcghQtdDemitidos = CInt(mDset.Fields("cghQtdDemitidos").Value)
    End If

    If IsDBNull(mDset.Fields("cghQtdEspontanea").Value) Then
      mcghQtdEspontanea = 0
    Else
      mcghQtdEspontanea = CInt(mDset.Fields("cghQtdEspontanea").Value)
    End If

    mRetorno = 0
    Exit Sub

Trata_Erro:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: MoveDados", 0)
    mRetorno = 2
    Exit Sub
  End Sub

  ''' <summary>
  ''' Deletes by company code alone, so every row with that cghCodEmpresa is removed whatever its
  ''' branch, lotacao or person. For example, with CodEmpresa "01" every row of company 01 goes.
  ''' With no connection set, the Execute call fails into Trata_Erro and Retorno becomes 2.
  ''' </summary>
  Public Sub Exclui()
    On Error GoTo Trata_Erro
    Dim sSQL As String
    Dim oSql As CRSql80.CRSql

    sSQL = "DELETE FROM HEADCOUNT"
    sSQL = sSQL & " WHERE "

    sSQL = sSQL & " cghCodEmpresa =$[" & mcghCodEmpresa & "]"
    '- Traduz o SQL para o formato do banco de conexão
    oSql = CR77Lib.oSQL
    If oSql.CR_Traduz(sSQL, False) Then
      mCnx.Execute(oSql.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

    Else  '- Erro ao Traduzir SQL
      Call oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbCrLf & oSql.CR_SQLGerado, MsgBoxStyle.Critical, "Método: Exclui", 0)
      mRetorno = 2
      Exit Sub
    End If
    oSql = Nothing

    mRetorno = 0
    Exit Sub

Trata_Erro:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: Exclui", 0)
    mRetorno = 2
    Exit Sub
  End Sub

  ''' <summary>
  ''' Advances the recordset opened by MontaSet and loads the next row; past the last row Retorno
  ''' becomes 1 and the properties keep the previous row's values.
  ''' </summary>
  Public Sub LeProximo()
    ' Errors from MoveNext are ignored here; sMoveDados has its own handler for errors raised
    ' while reading fields.
    On Error Resume Next

    If mDset Is Nothing Then
      mRetorno = 1
      Exit Sub
    Else
      mDset.MoveNext()
      If mDset.EOF Then
        mRetorno = 1
        Exit Sub
      End If
    End If

    sMoveDados()
  End Sub

  Private Sub Class_Initialize_VB6()
    '-------------------------------------------
    '*** CABEC_5 ***
    '-------------------------------------------

  End Sub

  ''' <summary>
  ''' Closes the recordset and drops the connection reference without closing the connection, which
  ''' the caller supplied.
  ''' </summary>
  Private Sub Class_Terminate_VB6()
    '-------------------------------------------
    '*** RODAPE_5 ***
    '-------------------------------------------
    On Error Resume Next

    'fecha conjunto de dados ativo
    If Not mDset Is Nothing AndAlso mDset.State <> ADODB.ObjectStateEnum.adStateClosed Then mDset.Close()
    mDset = Nothing
    mCnx = Nothing

    '-------------------------------------------

  End Sub

  Public Sub New()
    ' Classe criada
    '-------------------------------------------
    '*** CABEC_1 ***
    'Consistências na definição da Classe
    mChaveExiste = False
    mBuscaChave = False
    mCnx = Nothing
    mDset = Nothing
    ' -1 marks the database type as unset until BDClasse is called; the numeric fields start at 0
    ' by language default.
    mTipoBanco = -1 'Tipo do banco não definido

    '
    ' ###  VARIÁVEIS  ###
    '
    mcghCodEmpresa = ""
    mcghCodLotacao = ""

    '-------------------------------------------
    Call Class_Initialize_VB6()
  End Sub

  ''' <summary>
  ''' The disposing flag is not checked, so both callers run the same cleanup.
  ''' </summary>
  Protected Overridable Overloads Sub Dispose(disposing As Boolean)
    Call Class_Terminate_VB6()
  End Sub

  Public Overloads Sub Dispose() Implements IDisposable.Dispose
    ' Não altere este código. Coloque o código de limpeza em Dispose(disposing As Boolean).
    Dispose(True)
    ' Tells the runtime to skip finalization for this object, since cleanup has already run.
    GC.SuppressFinalize(Me)
  End Sub

End Class
