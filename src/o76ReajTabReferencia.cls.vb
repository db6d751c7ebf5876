''' <summary>
''' Copies the levels of a reference table from an origin table and validity date into a destination
''' table and validity date, using the CES_TABREF_HEADER, CES_TABREF_VIGENCIA and CES_TABREF_NIVEL
''' tables over one ADO connection. The caller sets the connection, company, group, table codes,
''' dates and database class through the properties, then calls Inicializa to prepare the
''' destination header and validity. NivelAbre opens a cursor on the origin levels, and
''' NivelLeProximo moves along it, exposing each row through NCodClasse, NNroNivel and NValorNivel.
''' InsereNivel writes one level under the destination table and date. Retorno reports 0 for a row
''' loaded or step done, 1 for no cursor or no more rows, and 2 for an error.
''' </summary>
Friend Class o76ReajTabReferencia
    Implements IDisposable

    Private mCnx As ADODB.Connection = Nothing
    ''' <summary>
    ''' Cursor over the origin levels, kept open between NivelAbre and the NivelLeProximo calls;
    ''' sMoveDadosNvl copies its current row into mCodClasse, mNroNivel and mValorNivel.
    ''' </summary>
    Private mDNvl As ADODB.Recordset = Nothing
    Private mRetorno As Short
    ''' <summary>
    ''' Passed to every date formatting call; the value 2 also skips BeginTrans, CommitTrans and
    ''' RollbackTrans in Inicializa.
    ''' </summary>
    Private mBDClasse As Short
    Private mCodGrupo As String = ""
    Private mCodEmpresa As String = ""
    Private mCodTabOrig As String = ""
    Private mDtVigOrigem As Object
    ''' <summary>
    ''' Written into the new destination header; Inicializa replaces the value set through NroNiveis
    ''' whenever the origin header row exists.
    ''' </summary>
    Private mNroNiveis As Short
    Private mCodTabDest As String = ""
    Private mNomeTbDest As String = ""
    Private mDtVigDest As Object
    Private mCodClasse As String = ""
    Private mNroNivel As Short
    Private mValorNivel As Double

    Public WriteOnly Property CodEmpresa As String
        Set(Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public WriteOnly Property CodGrupo As String
        Set(Value As String)
            mCodGrupo = Value
        End Set
    End Property

    Public WriteOnly Property NroNiveis As Short
        Set(Value As Short)
            mNroNiveis = Value
        End Set
    End Property

    Public Property NCodClasse() As String
        Get
            NCodClasse = mCodClasse
        End Get
        Set(Value As String)
            mCodClasse = Value
        End Set
    End Property

    Public Property NNroNivel() As Short
        Get
            NNroNivel = mNroNivel
        End Get
        Set(Value As Short)
            mNroNivel = Value
        End Set
    End Property

    Public Property NValorNivel() As Double
        Get
            NValorNivel = mValorNivel
        End Get
        Set(Value As Double)
            mValorNivel = Value
        End Set
    End Property


    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
        End Get
    End Property

    Public WriteOnly Property BDClasse As Short
        Set(Value As Short)
            mBDClasse = Value
        End Set
    End Property

    Public WriteOnly Property CodTabOrig As String
        Set(Value As String)
            mCodTabOrig = Value
        End Set
    End Property

    Public WriteOnly Property DtVigOrigem As Object
        Set(Value As Object)
            mDtVigOrigem = Value
        End Set
    End Property

    Public WriteOnly Property CodTabDest As String
        Set(Value As String)
            mCodTabDest = Value
        End Set
    End Property

    Public WriteOnly Property NomeTbDest As String
        Set(Value As String)
            mNomeTbDest = Value
        End Set
    End Property

    Public WriteOnly Property DtVigDest As Object
        Set(Value As Object)
            mDtVigDest = Value
        End Set
    End Property

    '--- Duplica os apóstrofos de um texto usado entre aspas no SQL
    Private Function fSqlTexto(pTexto As String) As String
        ' For example AB'C becomes AB''C, so the quote inside the value does not end the SQL
        ' literal early.
        fSqlTexto = Replace(pTexto, "'", "''")
    End Function

    ''' <summary>
    ''' Chooses mStatus from the destination rows: 0 when no header exists, 1 when the header exists
    ''' without this validity date, and 2 when both exist. Status 2 first deletes the existing
    ''' levels of that date. Status 0 inserts header and validity, status 1 inserts only the
    ''' validity, and status 2 inserts nothing, so the old rows are reused.
    ''' </summary>
    Public Sub Inicializa()

    On Error GoTo Inicializa_Erro

        Dim mSql As String, mOk As Boolean, mRs As ADODB.Recordset
        Dim mStatus As Short

        mSql = ""

        ' Returns 2 before any query; the other public methods do not check the connection.
        If mCnx Is Nothing = True Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: Inicializa", 1)
            mRetorno = 2
            Exit Sub
        End If

        mOk = False

        '--- Pega Dados do Cabeçalho da Tabela Origem
        mSql = "SELECT NroNiveisPorClasse FROM CES_TABREF_HEADER"
        mSql = mSql & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND Codgrupo='" & fSqlTexto(mCodGrupo) & "'"
        mSql = mSql & " AND CodTabela='" & fSqlTexto(mCodTabOrig) & "'"
        mRs = mCnx.Execute(mSql, , 0)
        ' When the origin header is missing, mNroNiveis keeps the value given by the caller.
        If mRs.EOF = False Then
            mNroNiveis = mRs.Fields("NroNiveisPorClasse").Value
        End If

        '--- Verifica se Tabela Destino já Existe...
        mSql = "SELECT * FROM CES_TABREF_HEADER"
        mSql = mSql & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND Codgrupo='" & fSqlTexto(mCodGrupo) & "'"
        mSql = mSql & " AND CodTabela='" & fSqlTexto(mCodTabDest) & "'"
        ' The recordset is closed before the variable receives the new one from Execute.
        mRs.Close()
        mRs = mCnx.Execute(mSql, , 0)
        If mRs.EOF = True Then
            mStatus = 0
        Else
            mStatus = 1
            '--- Verifica se já existe esta Vigência...
            mSql = "SELECT * FROM CES_TABREF_VIGENCIA "
            mSql = mSql & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
            mSql = mSql & " AND Codgrupo='" & fSqlTexto(mCodGrupo) & "'"
            mSql = mSql & " AND CodTabela='" & fSqlTexto(mCodTabDest) & "'"
            mSql = mSql & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(CStr(mDtVigDest), mBDClasse)
            mRs.Close()
            mRs = mCnx.Execute(mSql, , 0)
            If mRs.EOF = False Then
                mStatus = 2
                '--- Deleta Níveis Existentes Nesta Vigência
                mSql = "DELETE FROM CES_TABREF_NIVEL "
                mSql = mSql & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
                mSql = mSql & " AND Codgrupo='" & fSqlTexto(mCodGrupo) & "'"
                mSql = mSql & " AND CodTabela='" & fSqlTexto(mCodTabDest) & "'"
                mSql = mSql & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(CStr(mDtVigDest), mBDClasse)
                ' This delete runs before BeginTrans, so a rollback after a later failed insert
                ' leaves it in effect.
                mCnx.Execute(mSql)
            End If
        End If

        If mBDClasse <> 2 Then
            mCnx.BeginTrans()
        End If
        ' mOk marks an open transaction, so the error handler rolls back only after BeginTrans has
        ' run; it is cleared again after the commit.
        mOk = True

        If mStatus = 0 Then
            mSql = "INSERT INTO CES_TABREF_HEADER (CodEmpresa,CodGrupo,CodTabela,Denominacao,NroNiveisPorClasse)"
            mSql = mSql & " VALUES("
            mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodGrupo) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodTabDest) & "',"
            mSql = mSql & "'" & fSqlTexto(mNomeTbDest) & "',"
            mSql = mSql & mNroNiveis & ")"
            mCnx.Execute(mSql)

            mSql = "INSERT INTO CES_TABREF_VIGENCIA (CodEmpresa,CodGrupo,CodTabela,DataVigencia,Ativa)"
            mSql = mSql & " VALUES("
            mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodGrupo) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodTabDest) & "',"
            ' A new validity is always stored with Ativa 0.
            mSql = mSql & CR77Lib.oLib.CR_FormatData(CStr(mDtVigDest), mBDClasse) & ",0)"
            mCnx.Execute(mSql)
        ElseIf mStatus = 1 Then
            mSql = "INSERT INTO CES_TABREF_VIGENCIA (CodEmpresa,CodGrupo,CodTabela,DataVigencia,Ativa)"
            mSql = mSql & " VALUES("
            mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodGrupo) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodTabDest) & "',"
            mSql = mSql & CR77Lib.oLib.CR_FormatData(CStr(mDtVigDest), mBDClasse) & ",0)"
            mCnx.Execute(mSql)
        End If

        If mBDClasse <> 2 Then
            mCnx.CommitTrans()
        End If
        mOk = False
        mRetorno = 0
Inicializa_Fim:

        ' Reached both on success and through Resume from the error handler, so the recordset is
        ' closed on either path.
        If Not mRs Is Nothing Then
            If mRs.State <> ADODB.ObjectStateEnum.adStateClosed Then mRs.Close()
        End If
        mRs = Nothing
        Exit Sub
Inicializa_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Inicializa", 0)
        ' Errors raised before BeginTrans leave mOk False, and no rollback is attempted.
        If mOk Then
            mOk = False
            If mBDClasse <> 2 Then
                mCnx.RollbackTrans()
            End If
        End If
        mRetorno = 2
        Resume Inicializa_Fim
    End Sub

    ''' <summary>
    ''' Loads the current cursor row into the level fields and sets Retorno to 0, to 1 when there is
    ''' no cursor or it is at EOF, or to 2 when a field cannot be read or converted.
    ''' </summary>
    Private Sub sMoveDadosNvl()

    On Error GoTo MoveDadosNvl_Erro

        If mDNvl Is Nothing = True Then
            mRetorno = 1
            Exit Sub
        End If
        If mDNvl.EOF = True Then
            mRetorno = 1
            Exit Sub
        End If

        mCodClasse = mDNvl.Fields("CodClasse").Value
        mNroNivel = mDNvl.Fields("NroNivel").Value
        ' ValorNivel goes through CR_fFormataValor before it is stored as a Double.
        mValorNivel = CR77Lib.oLib.CR_fFormataValor(mDNvl.Fields("ValorNivel").Value)
        mRetorno = 0
        Exit Sub
MoveDadosNvl_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados(Nvl)", 0)
        mRetorno = 2

    End Sub

    ''' <summary>
    ''' Reads the origin levels for the origin validity date, sorted by CodClasse and then by
    ''' NroNivel. Each class's levels therefore come together and in ascending order. On success the
    ''' first row is already loaded, so the caller reads the properties before the first
    ''' NivelLeProximo call.
    ''' </summary>
    Public Sub NivelAbre()

    On Error GoTo NvlAbre_Erro

        Dim mSql As String

        mSql = "SELECT * FROM CES_TABREF_NIVEL"
        ' Drops the reference to any earlier cursor before the new query replaces it.
        mDNvl = Nothing

        mSql = mSql & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND CodGrupo='" & fSqlTexto(mCodGrupo) & "'"
        mSql = mSql & " AND CodTabela='" & fSqlTexto(mCodTabOrig) & "'"
        mSql = mSql & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(CStr(mDtVigOrigem), mBDClasse)

        mSql = mSql & " ORDER BY CodClasse, NroNivel ASC"
        mDNvl = mCnx.Execute(mSql, , 0)
        ' An empty result returns 1 and leaves the empty recordset in mDNvl, so a later
        ' NivelLeProximo stops at EOF.
        If mDNvl.EOF = True Then
            mRetorno = 1
            Exit Sub
        End If
        sMoveDadosNvl()

NvlAbre_Fim:
        Exit Sub
NvlAbre_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: NivelAbre", 0)
        mRetorno = 2
        GoTo NvlAbre_Fim
    End Sub

    ''' <summary>
    ''' Counts the level rows of the origin table and date across all classes. For example, 3
    ''' classes with 4 levels each give 12. An error also returns 0, so a failed query looks the
    ''' same as an empty table.
    ''' </summary>
    Public Function CalcNroNiveis() As Short

    On Error GoTo CalcNroNiveis_Erro

        Dim mSql As String

        Dim mRs As ADODB.Recordset

        mSql = "SELECT Count(NroNivel) As CN "
        mSql = mSql & " FROM CES_TABREF_NIVEL"
        mSql = mSql & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND CodGrupo='" & fSqlTexto(mCodGrupo) & "'"
        mSql = mSql & " AND CodTabela='" & fSqlTexto(mCodTabOrig) & "'"
        mSql = mSql & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(CStr(mDtVigOrigem), mBDClasse)
        mRs = mCnx.Execute(mSql, , 0)
        ' A COUNT query returns one row even when nothing matches, so this branch guards only
        ' against an unexpected empty result.
        If mRs.EOF = True Then
            CalcNroNiveis = 0
        Else
            CalcNroNiveis = mRs.Fields("CN").Value
        End If

CalcNroNiveis_Fim:
        mRs = Nothing
        Exit Function

CalcNroNiveis_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CalcNroNiveis", 0)
        CalcNroNiveis = 0
        Resume CalcNroNiveis_Fim

    End Function

    ''' <summary>
    ''' Inserts one level under the destination table and date, with no transaction of its own. It
    ''' reports success through its Boolean result and leaves Retorno unchanged.
    ''' </summary>
    Public Function InsereNivel(pClasse As String, pNivel As Short, pValor As Double) As Boolean

    On Error GoTo InsereNivel_Erro

        Dim mSql As String

        mSql = "INSERT INTO CES_TABREF_NIVEL "
        mSql = mSql & " (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel)"
        mSql = mSql & " VALUES("
        mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
        mSql = mSql & "'" & fSqlTexto(mCodGrupo) & "',"
        mSql = mSql & "'" & fSqlTexto(mCodTabDest) & "',"
        mSql = mSql & CR77Lib.oLib.CR_FormatData(CStr(mDtVigDest), mBDClasse) & ","
        mSql = mSql & "'" & fSqlTexto(pClasse) & "',"
        mSql = mSql & pNivel & ","
        ' The number is converted with CStr and then passed through CR_DesformatVlr. The result is
        ' added without quotes, so it must come out as a plain SQL numeric literal.
        mSql = mSql & CR77Lib.oLib.CR_DesformatVlr(CStr(pValor)) & ")"

        mCnx.Execute(mSql)

        InsereNivel = True

InsereNivel_Fim:
        Exit Function

InsereNivel_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: InsereNivel", 0)
        InsereNivel = False
        Resume InsereNivel_Fim
    End Function

    ''' <summary>
    ''' Advances the cursor and loads the new row. Because of On Error Resume Next, a failing
    ''' MoveNext raises nothing, and the outcome is seen only in Retorno.
    ''' </summary>
    Public Sub NivelLeProximo()

    On Error Resume Next

        If mDNvl Is Nothing = True Then
            mRetorno = 1
            Exit Sub
        End If

        mDNvl.MoveNext()
        If mDNvl.EOF = True Then
            mRetorno = 1
            Exit Sub
        End If

        sMoveDadosNvl()

    End Sub

    Private Sub Class_Initialize_VB6()

    End Sub

    ''' <summary>
    ''' Only releases the references to the cursor and the connection; neither is closed here.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

    On Error Resume Next

        mDNvl = Nothing
        mCnx = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the same cleanup as Class_Terminate_VB6 and stops finalization of this object.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Runs the cleanup whatever the value of disposing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
