' Reads and writes rows of CES_LOG_REAJUSTE_HEADER, keyed by company and CodIdentReaj, over an
' ADODB connection supplied by the caller. The caller sets BDConexao and BDClasse and fills the
' column properties, then calls a method; every public method except BuscaChave reports its
' outcome in Retorno as 0 for success, 1 for no row and 2 for error. MontaSet loads matching rows,
' sMoveDados copies the current row into the fields, and LeProximo advances to the next row.
' BuscaChave must run before Salva, which uses its result to choose between INSERT and UPDATE.
' Statements are written with text inside $[...], numbers after % and dates after @, and only the
' SQL that CR77Lib.oSQL.CR_Traduz leaves in CR_SQLGerado is executed.
Option Strict Off
Option Explicit On

Imports ADODB

Friend Class o76LogReajusteHeader
  Implements IDisposable

  ' Armazena o nome do objeto
  Private Const ctObj As String = "oLogReajusteHeader"

  ' Flag que controla se a Chave foi ou não pesquisada
  Private mChaveExiste As Boolean = False
  ''' <summary>
  ''' Set to True only when BuscaChave finishes its query; Salva refuses to run while it is False,
  ''' and mChaveExiste is only meaningful once it is True.
  ''' </summary>
  Private mBuscaChave As Boolean = False

  ''' <summary>
  ''' The caller's connection, stored by BDConexao; this class never opens or closes it.
  ''' </summary>
  Private mCnx As ADODB.Connection = Nothing           ' Armazena a Conexão
  ''' <summary>
  ''' Result of MontaSet, whose cursor LeProximo moves forward.
  ''' </summary>
  Private mDset As ADODB.Recordset = Nothing           ' Armazena o Set de Dados
  Private mRetorno As Short                            ' Armazena o resultado da última operação
  Private mTotalSet As Boolean                         ' Flag que controla se o Set é Total ou Parcial
  Private mOrdemSet As Short                           ' Armazena a Ordem de Leitura do Set

  ''' <summary>
  ''' A value of -1 means BDClasse has not been set, and MontaSet and BuscaChave stop with error
  ''' 1020 until it is.
  ''' </summary>
  Private mTipoBanco As Short = -1                     ' Armazena o Tipo de Classe do Banco de Dados

  ' Declaracao de variaveis associadas as propriedades.
  Private mCodEmpresa As String = ""                   'local copy
  Private mCodIdentReaj As String = ""                 'local copy
  Private mDescricao As String = ""                    'local copy
  ''' <summary>
  ''' Holds a date read from the recordset, or "" when the column was NULL; its text is appended
  ''' after @, and Salva and Exclui treat blank text as NULL.
  ''' </summary>
  Private mDataIdentReaj As Object
  ''' <summary>
  ''' Exposed through a String property, so setting TipoReajuste to non-numeric text raises a
  ''' conversion error at assignment.
  ''' </summary>
  Private mTipoReajuste As Short                       'local copy
  ''' <summary>
  ''' Deletes, for the company and TipoReajuste, first the CES_LOG_REAJUSTE rows whose CodIdentReaj
  ''' belongs to a matching header, then the headers themselves. The detail delete finds its rows
  ''' through a subquery on the headers, so running it second would match nothing.
  ''' </summary>
  Public Sub ExcluiGeral()

    On Error GoTo Trata_Erro
    Dim vInstrucao As String

    vInstrucao = "DELETE FROM CES_LOG_REAJUSTE"
    vInstrucao = vInstrucao & " WHERE "
    vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
    vInstrucao = vInstrucao & " AND CodIdentReaj IN"
    vInstrucao = vInstrucao & " (SELECT CodIdentReaj FROM CES_LOG_REAJUSTE_HEADER"
    vInstrucao = vInstrucao & " WHERE "
    vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
    vInstrucao = vInstrucao & " AND TipoReajuste =%" & CType(mTipoReajuste, String) & ")"
    With CR77Lib.oSQL
      ' When translation fails, error 1019 shows the translator message with the generated SQL and
      ' the method stops before executing.
      If .CR_Traduz(vInstrucao, False) Then
        Me.mCnx.Execute(.CR_SQLGerado)
      Else
        CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
        mRetorno = 2
        Exit Sub
      End If
    End With

    ' Runs only after the detail rows were deleted, since a failed translation or execution above
    ' exits or jumps to the handler.
    vInstrucao = "DELETE FROM CES_LOG_REAJUSTE_HEADER"
    vInstrucao = vInstrucao & " WHERE "
    vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
    vInstrucao = vInstrucao & " AND TipoReajuste =%" & CType(mTipoReajuste, String)
    With CR77Lib.oSQL
      '--------------------------------------------------------------------
      If .CR_Traduz(vInstrucao, False) Then
        Me.mCnx.Execute(.CR_SQLGerado)
      Else
        CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
        mRetorno = 2
        Exit Sub
      End If
      '--------------------------------------------------------------------
    End With

    mRetorno = 0
    Exit Sub

Trata_Erro:
    ' Errors raised by Execute, including a missing connection, land here.
    CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", False)
    mRetorno = 2

  End Sub

  '----------------------------------------------------------------------------------------
  ' Criação das Propriedades
  '----------------------------------------------------------------------------------------
  Public Property CodEmpresa As String
    Get
      Return mCodEmpresa
    End Get
    Set(ByVal vCodEmpresa As String)
      mCodEmpresa = vCodEmpresa
    End Set
  End Property

  Public Property TipoReajuste As String
    Get
      Return mTipoReajuste
    End Get
    Set(ByVal vTipoReajuste As String)
      mTipoReajuste = vTipoReajuste
    End Set
  End Property

  Public Property CodIdentReaj As String
    Get
      Return mCodIdentReaj
    End Get
    Set(ByVal vCodIdentReaj As String)
      mCodIdentReaj = vCodIdentReaj
    End Set
  End Property

  Public Property Descricao As String
    Get
      Return mDescricao
    End Get
    Set(ByVal vDescricao As String)
      mDescricao = vDescricao
    End Set
  End Property

  Public Property DataIdentReaj() As Object
    Get
      Return mDataIdentReaj
    End Get
    Set(value As Object)
      mDataIdentReaj = value
    End Set
  End Property

  Public Property BDConexao() As ADODB.Connection
    Get
      Return mCnx
    End Get
    Set(vBDConexao As ADODB.Connection)
      ' The stored reference ends up being the caller's own connection object; setting it also
      ' sets mTotalSet to True.
      mCnx = New ADODB.Connection
      mCnx = vBDConexao
      mTotalSet = True
    End Set
  End Property

  Public ReadOnly Property Retorno() As Short
    Get
      Return mRetorno
    End Get
  End Property

  Public WriteOnly Property TotalSet() As Boolean
    Set(ByVal Value As Boolean)
      mTotalSet = Value
    End Set
  End Property

  Public WriteOnly Property BDClasse() As Short
    Set(ByVal Value As Short)
      mTipoBanco = Value
    End Set
  End Property

  Public WriteOnly Property OrdemSet() As Short
    Set(ByVal Value As Short)
      mOrdemSet = Value
    End Set
  End Property

  ''' <summary>
  ''' Requires a connection and BDClasse. Filters on all four text and date columns; when a row
  ''' matches, sMoveDados overwrites the fields with that row's values and sets Retorno.
  ''' </summary>
  Public Sub MontaSet()

    On Error GoTo Trata_Erro
    Dim vInstrucao As String = ""

    If mCnx Is Nothing Then
      CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
      mRetorno = 2
      Exit Sub
    End If

    If mTipoBanco = -1 Then
      CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
      mRetorno = 2
      Exit Sub
    End If

    mDset = Nothing
    mDset = New ADODB.Recordset

    vInstrucao = "SELECT * FROM CES_LOG_REAJUSTE_HEADER"
    vInstrucao = vInstrucao & " WHERE "
    vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
    vInstrucao = vInstrucao & " AND CodIdentReaj =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodIdentReaj) & "]"
    vInstrucao = vInstrucao & " AND Descricao =$[" & CR77Lib.oLib.CR_fCheckTexto(mDescricao) & "]"
    vInstrucao &= " AND DataIdentReaj = @" & mDataIdentReaj

    With CR77Lib.oSQL
      If .CR_Traduz(vInstrucao, False) Then
        ' Execute with options 0 returns a recordset positioned on its first row, if there is one.
        Me.mDset = Me.mCnx.Execute(.CR_SQLGerado, , 0)
      Else
        CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 0)
        mRetorno = 2
        Exit Sub
      End If
    End With

    ' Immediate EOF means nothing matched; Retorno becomes 1 and the fields keep the values used
    ' in the filter.
    If mDset.EOF Then
      mRetorno = 1
      Exit Sub
    End If

    Call sMoveDados()
    Exit Sub

Trata_Erro:
    CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", False)
    mRetorno = 2

  End Sub

  ''' <summary>
  ''' Checks only whether the key (CodEmpresa, CodIdentReaj) exists and keeps the answer in
  ''' mChaveExiste for Salva. It returns False both when the key is absent and when the search
  ''' fails, so only mBuscaChave tells the two apart; Retorno is not changed.
  ''' </summary>
  Public Function BuscaChave() As Boolean

    On Error GoTo Trata_Erro
    Dim vInstrucao As String = ""
    Dim mRs As ADODB.Recordset

    ' Reset before any check, so a failed search leaves Salva blocked.
    mBuscaChave = False
    BuscaChave = False

    If mCnx Is Nothing Then
      CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
      Exit Function
    End If

    If mTipoBanco = -1 Then
      CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
      Exit Function
    End If

    vInstrucao = "SELECT * FROM CES_LOG_REAJUSTE_HEADER"
    vInstrucao = vInstrucao & " WHERE "
    vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
    vInstrucao = vInstrucao & " AND CodIdentReaj =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodIdentReaj) & "]"


    With CR77Lib.oSQL
      If .CR_Traduz(vInstrucao, False) Then
        mRs = Me.mCnx.Execute(.CR_SQLGerado, , 0)
      Else
        CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: BuscaChave", 0)
        Exit Function
      End If
    End With

    If mRs.EOF Then
      mChaveExiste = False
      BuscaChave = False
    Else
      mChaveExiste = True
      BuscaChave = True
    End If

    mBuscaChave = True

' Reached by falling through after a successful search and by Resume from the handler; if the
' error happened before mRs was assigned, mRs is Nothing and the cleanup is skipped.
Sai_Funcao:
    If Not mRs Is Nothing Then
      If (mRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then mRs.Close()
      mRs = Nothing
    End If

    Exit Function

Trata_Erro:
    CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", False)
    mBuscaChave = False
    BuscaChave = False
    Resume Sai_Funcao

  End Function
  ''' <summary>
  ''' pModo 1 asks for an insert, any other value for an update. With the key absent, 1 gives INSERT
  ''' and other values give error 45; with the key present, other values give UPDATE and 1 gives
  ''' error 15. For example, BuscaChave returning True followed by Salva(2) runs an UPDATE.
  ''' </summary>
  Public Sub Salva(ByVal pModo As Short)

    On Error GoTo Trata_Erro
    Dim vInstrucao As String = ""

    If mBuscaChave = False Then
      CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
      mRetorno = 2
      Exit Sub
    End If

    Dim vMetodoGrava As Short

    If mChaveExiste = False Then
      If pModo = 1 Then
        vMetodoGrava = 1
      Else
        CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 0)
        mRetorno = 2
        Exit Sub
      End If
    Else
      If pModo <> 1 Then
        vMetodoGrava = 0
      Else
        CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 0)
        mRetorno = 2
        Exit Sub
      End If
    End If

' When the handler gets 4 back from CR_ExibeErros, execution resumes here and the statement is
' rebuilt from the current field values and sent again.
Monta_Instrucao:
    If vMetodoGrava = 1 Then
      vInstrucao = "INSERT INTO CES_LOG_REAJUSTE_HEADER("
      vInstrucao = vInstrucao & "CodEmpresa,"
      vInstrucao = vInstrucao & "CodIdentReaj,"
      vInstrucao = vInstrucao & "Descricao,"
      vInstrucao = vInstrucao & "DataIdentReaj,"
      vInstrucao = vInstrucao & "TipoReajuste)"
      vInstrucao = vInstrucao & " VALUES ("
      vInstrucao = vInstrucao & "$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "],"
      vInstrucao = vInstrucao & "$[" & CR77Lib.oLib.CR_fCheckTexto(mCodIdentReaj) & "],"
      vInstrucao = vInstrucao & "$[" & CR77Lib.oLib.CR_fCheckTexto(mDescricao) & "],"
      ' Trim of Nothing gives "", so an unset date and the "" that sMoveDados stores for a NULL
      ' column both write NULL.
      If Trim(CType(mDataIdentReaj, String)) = "" Then
        vInstrucao = vInstrucao & "NULL,"
      Else
        vInstrucao = vInstrucao & "@" & mDataIdentReaj & ","
      End If
      vInstrucao = vInstrucao & "%" & CType(mTipoReajuste, String) & ")"
    Else
      ' Key columns stay unchanged and only identify the row in the WHERE clause.
      vInstrucao = "UPDATE CES_LOG_REAJUSTE_HEADER SET "
      vInstrucao = vInstrucao & " Descricao =$[" & CR77Lib.oLib.CR_fCheckTexto(mDescricao) & "],"
      If Trim(CType(mDataIdentReaj, String)) = "" Then
        vInstrucao = vInstrucao & " DataIdentReaj = NULL,"
      Else
        vInstrucao = vInstrucao & " DataIdentReaj = @" & mDataIdentReaj & ","
      End If
      vInstrucao = vInstrucao & " TipoReajuste =%" & CType(mTipoReajuste, String)
      vInstrucao = vInstrucao & " WHERE "
      vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
      vInstrucao = vInstrucao & " AND CodIdentReaj =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodIdentReaj) & "]"

    End If

    With CR77Lib.oSQL
      '--------------------------------------------------------------------
      If .CR_Traduz(vInstrucao, False) Then
        Me.mCnx.Execute(.CR_SQLGerado)
      Else
        CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Salva", 0)
        mRetorno = 2
        Exit Sub
      End If
      '--------------------------------------------------------------------
    End With

    mRetorno = 0

Sai_Funcao:
    Exit Sub

Trata_Erro:
    ' A return value of 4 retries from Monta_Instrucao; any other value ends with Retorno 2.
    If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", False) = 4 Then 'Caractere inválido
      Resume Monta_Instrucao
    End If

    mRetorno = 2
    Resume Sai_Funcao

  End Sub
  ''' <summary>
  ''' Copies the current row into the fields, mapping NULL to "" for the text and date columns and
  ''' to 0 for TipoReajuste, so a NULL date read here is written back as NULL by Salva.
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

    If IsDBNull(mDset("CodEmpresa").Value) Then
      mCodEmpresa = ""
    Else
      mCodEmpresa = mDset("CodEmpresa").Value
    End If
    If IsDBNull(mDset("CodIdentReaj").Value) Then
      mCodIdentReaj = ""
    Else
      mCodIdentReaj = mDset("CodIdentReaj").Value
    End If
    If IsDBNull(mDset("Descricao").Value) Then
      mDescricao = ""
    Else
      mDescricao = mDset("Descricao").Value
    End If
    If IsDBNull(mDset("DataIdentReaj").Value) Then
      mDataIdentReaj = ""
    Else
      mDataIdentReaj = mDset("DataIdentReaj").Value
    End If
    If IsDBNull(mDset("TipoReajuste").Value) Then
      mTipoReajuste = 0
    Else
      mTipoReajuste = mDset("TipoReajuste").Value
    End If

    mRetorno = 0
    Exit Sub

Trata_Erro:
    CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", False)
    mRetorno = 2

  End Sub
  ''' <summary>
  ''' Deletes only header rows matching all four columns, leaving CES_LOG_REAJUSTE untouched, unlike
  ''' ExcluiGeral.
  ''' </summary>
  Public Sub Exclui()

    On Error GoTo Trata_Erro
    Dim vInstrucao As String = ""

    vInstrucao = "DELETE FROM CES_LOG_REAJUSTE_HEADER"
    vInstrucao = vInstrucao & " WHERE "
    vInstrucao = vInstrucao & " CodEmpresa =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodEmpresa) & "]"
    vInstrucao = vInstrucao & " AND CodIdentReaj =$[" & CR77Lib.oLib.CR_fCheckTexto(mCodIdentReaj) & "]"
    vInstrucao = vInstrucao & " AND Descricao =$[" & CR77Lib.oLib.CR_fCheckTexto(mDescricao) & "]"
    ' A blank date needs IS NULL, because a comparison with = NULL never matches in SQL.
    If Trim(CType(mDataIdentReaj, String)) = "" Then
      vInstrucao &= " AND DataIdentReaj IS NULL"
    Else
      vInstrucao &= " AND DataIdentReaj = @" & mDataIdentReaj
    End If

    With CR77Lib.oSQL
      '--------------------------------------------------------------------
      If .CR_Traduz(vInstrucao, False) Then
        Me.mCnx.Execute(.CR_SQLGerado)
      Else
        CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
        mRetorno = 2
        Exit Sub
      End If
      '--------------------------------------------------------------------
    End With

    mRetorno = 0
    Exit Sub

Trata_Erro:
    CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", False)
    mRetorno = 2

  End Sub

  ''' <summary>
  ''' Errors are ignored here; Retorno becomes 1 once the cursor passes the last row, otherwise
  ''' sMoveDados sets it.
  ''' </summary>
  Public Sub LeProximo()

    On Error Resume Next

    If mDset Is Nothing Then
      mRetorno = 1
      Exit Sub
    End If

    mDset.MoveNext()

    If mDset.EOF Then
      mRetorno = 1
      Exit Sub
    End If

    Call sMoveDados()

  End Sub

  Private Sub Class_Initialize_VB6()
  End Sub

  ''' <summary>
  ''' Drops both references without closing them; the connection still belongs to the caller.
  ''' </summary>
  Private Sub Class_Terminate_VB6()

    On Error Resume Next

    mDset = Nothing
    mCnx = Nothing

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
  ''' The disposing flag is not consulted; both Dispose paths just release the references.
  ''' </summary>
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    Class_Terminate_VB6()
  End Sub

End Class
