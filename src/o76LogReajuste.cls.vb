''' <summary>
''' Reads and writes rows of the CES_LOG_REAJUSTE table, where each row is keyed by CodEmpresa,
''' CodIdentReaj and CodPessoa and holds a class code, previous and current level and value, and the
''' variation. The caller sets BDConexao and BDClasse, fills the key properties, and then calls
''' MontaSet and LeProximo to walk the rows, or BuscaChave followed by Salva to insert or update one
''' row. MontaSet keeps its recordset in mDset, and sMoveDados copies the current row of that
''' recordset into the fields behind the properties. The SQL text uses the markers $[ ], % and #,
''' and CR77Lib.oSQL.CR_Traduz translates it before it runs. Each operation reports its outcome in
''' Retorno: 0 means done, 1 means no row and 2 means error.
''' </summary>
Friend Class o76LogReajuste : Implements IDisposable

    ' Nome do Arquivo - o76LogReajuste.cls
    ' Objetivo - Implementar a classe que manipula a tabela Log de reajuste
    ' Versão - 8.0
    ' Data - Julho de 2006
    '================================================================================


    Private mChaveExiste      As Boolean = False
    ''' <summary>
    ''' True only after a BuscaChave call has completed its query. Salva refuses to run until this
    ''' is set, and it then reads mChaveExiste, which the same call sets, to choose between INSERT
    ''' and UPDATE.
    ''' </summary>
    Private mBuscaChave       As Boolean = False
    Private mCnx              As ADODB.Connection = Nothing
    ''' <summary>
    ''' Holds the cursor opened by MontaSet, which LeProximo and sMoveDados share. BuscaChave and
    ''' CalcNroRegs declare a local variable with this same name, so their queries never move or
    ''' replace this cursor.
    ''' </summary>
    Private mDset             As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Holds 0 for success, 1 when there is no current or next row, and 2 for any error. A method
    ''' that exits early leaves the value from the previous call in place.
    ''' </summary>
    Private mRetorno          As Short
    ''' <summary>
    ''' When False, MontaSet filters by CodPessoa and adds no ordering. When True, it returns every
    ''' person for the company and reajuste identifier.
    ''' </summary>
    Private mTotalSet         As Boolean
    ''' <summary>
    ''' Chooses the ORDER BY used when MontaSet returns all rows. The values 1 to 4 pick name,
    ''' external registration, job plus name, or job plus registration; any other value leaves the
    ''' rows unordered.
    ''' </summary>
    Private mOrdemSet         As Short
    ''' <summary>
    ''' A value of -1 means BDClasse has not been set yet, and MontaSet, BuscaChave and CalcNroRegs
    ''' refuse to query while it remains -1.
    ''' </summary>
    Private mTipoBanco        As Short = -1

    ''' <summary>
    ''' CodEmpresa, CodIdentReaj and CodPessoa together form the key used in every WHERE clause of
    ''' this class.
    ''' </summary>
    Private mCodEmpresa       As String = ""     'Chave
    Private mCodIdentReaj     As String = ""     'Chave
    Private mCodPessoa        As Integer     'Chave
    Private mCodClasse        As String = ""
    Private mNivelAnterior    As Short
    Private mValorAnterior    As Double
    Private mNivelAtual       As Short
    Private mValorAtual       As Double
    Private mVarPercentual    As Double
    Private mNroFilial        As Short
    Private mNroMatricula     As Integer
    Private mNroRegistro      As Integer
    Private mCodCargo         As String = ""
    Private mNomePessoa       As String = ""
    ''' <summary>
    ''' Declared without a type, so it holds the date read from pfuDtInicioContrato, or an empty
    ''' string when that column is null.
    ''' </summary>
    Private mDtInicioContrato

    Public Property DtInicioContrato() As Object
        Get
            DtInicioContrato = mDtInicioContrato
        End Get
        Set(ByVal Value As Object)
            mDtInicioContrato = Value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property CodIdentReaj() As String
        Get
            CodIdentReaj = mCodIdentReaj
        End Get
        Set(ByVal Value As String)
            mCodIdentReaj = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property

    Public Property CodClasse() As String
        Get
            CodClasse = mCodClasse
        End Get
        Set(ByVal Value As String)
            mCodClasse = Value
        End Set
    End Property

    Public Property NivelAnterior() As Short
        Get
            NivelAnterior = mNivelAnterior
        End Get
        Set(ByVal Value As Short)
            mNivelAnterior = Value
        End Set
    End Property

    Public Property ValorAnterior() As Double
        Get
            ValorAnterior = mValorAnterior
        End Get
        Set(ByVal Value As Double)
            mValorAnterior = Value
        End Set
    End Property

    Public Property NivelAtual() As Short
        Get
            NivelAtual = mNivelAtual
        End Get
        Set(ByVal Value As Short)
            mNivelAtual = Value
        End Set
    End Property

    Public Property ValorAtual() As Double
        Get
            ValorAtual = mValorAtual
        End Get
        Set(ByVal Value As Double)
            mValorAtual = Value
        End Set
    End Property

    Public Property VarPercentual() As Double
        Get
            VarPercentual = mVarPercentual
        End Get
        Set(ByVal Value As Double)
            mVarPercentual = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting the connection also switches MontaSet into all-rows mode. To filter by one person,
    ''' set TotalSet to False after this property, not before it.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
            mTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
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
    ''' This property and the read-only ones after it are filled only by sMoveDados from the joined
    ''' person tables, so they hold nothing useful until MontaSet has found a row.
    ''' </summary>
    Public ReadOnly Property CodCargo() As String
        Get
            CodCargo = mCodCargo
        End Get
    End Property

    Public ReadOnly Property NroMatricula() As Integer
        Get
            NroMatricula = mNroMatricula
        End Get
    End Property

    Public ReadOnly Property NroRegistro() As Integer
        Get
            NroRegistro = mNroRegistro
        End Get
    End Property

    Public ReadOnly Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
    End Property

    Public ReadOnly Property NomePessoa() As String
        Get
            NomePessoa = mNomePessoa
        End Get
    End Property

    ''' <summary>
    ''' Builds the join of the log table with PESSOA_PESS, PESSOA_FIS_FUNC and PESSOA_FUNC for the
    ''' current company and reajuste identifier, opens it into mDset, and loads its first row. Call
    ''' LeProximo afterwards to move forward through the rows.
    ''' </summary>
    Public Sub MontaSet()

        On Error GoTo TrataErro

        Dim wSQL As String = ""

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
        ' The previous cursor is closed before it is replaced, so running MontaSet again always
        ' restarts from the first row of the new query.
        If Not mDset Is Nothing AndAlso mDset.State <> 0 Then mDset.Close()
        mDset = Nothing
        mDset = New ADODB.Recordset

        wSQL = "SELECT PES.pesMatrExterna,PES.pesNroFilial, PES.pesNomeExtenso, "
        wSQL = wSQL & " PFF.pffCodCargo, PFF.pffNroRegistro, PFU.pfuDtInicioContrato, LOG.*"
        wSQL = wSQL & " FROM PESSOA_PESS PES,PESSOA_FIS_FUNC PFF,PESSOA_FUNC PFU,CES_LOG_REAJUSTE LOG"
        wSQL = wSQL & " WHERE PES.pesCodPessoa=PFF.pffCodPessoa"
        wSQL = wSQL & " AND PES.pesCodPessoa=PFU.pfuCodPessoa"
        wSQL = wSQL & " AND PES.pesCodPessoa=LOG.CodPessoa"
        ' Values inside $[ ] are text literals and values after % are integers. CR_Traduz turns
        ' them into SQL for the database type, so the markers must stay in this form.
        wSQL = wSQL & " AND LOG.CodEmpresa=$[" & mCodEmpresa & "]"
        wSQL = wSQL & " AND LOG.CodIdentReaj=$[" & mCodIdentReaj & "]"

        ' In single-person mode, only the row for mCodPessoa can match, so the query gets no
        ' ordering.
        If Not mTotalSet Then
            wSQL = wSQL & " AND LOG.CodPessoa = %" & CStr(mCodPessoa)
        Else
            If mOrdemSet = 1 Then
                wSQL = wSQL & " ORDER BY PES.pesNomeExtenso ASC"
            ElseIf mOrdemSet = 2 Then
                wSQL = wSQL & " ORDER BY PES.pesMatrExterna ASC"
            ElseIf mOrdemSet = 3 Then
                wSQL = wSQL & " ORDER BY PFF.pffCodCargo,PES.pesNomeExtenso ASC"
            ElseIf mOrdemSet = 4 Then
                wSQL = wSQL & " ORDER BY PFF.pffCodCargo,PES.pesMatrExterna ASC"
            End If
        End If
        With CR77Lib.oSQL
            If .CR_Traduz(wSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With
        ' When the query finds nothing, Retorno is 1 and the properties keep whatever values they
        ' had before the call.
        If mDset.EOF Then
            mRetorno = 1
            Exit Sub
        End If

        sMoveDados()
        Exit Sub

TrataErro:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mRetorno = 2

    End Sub

    ''' <summary>
    ''' Checks whether a row with the three key values exists, and records both the answer and the
    ''' fact that the check ran. Salva depends on both. This call reads nothing into the properties.
    ''' </summary>
    Public Function BuscaChave() As Boolean
        Dim wSQL As String = ""
        Dim mDset As ADODB.Recordset

        On Error GoTo TrataErro

        ' Both flags are cleared first, so a check that fails leaves Salva blocked rather than
        ' relying on the result of an earlier check.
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

        wSQL = "SELECT * FROM CES_LOG_REAJUSTE"
        wSQL = wSQL & " WHERE CodEmpresa=$[" & mCodEmpresa & "]"
        wSQL = wSQL & " AND CodIdentReaj=$[" & mCodIdentReaj & "]"
        wSQL = wSQL & " AND CodPessoa = %" & CStr(mCodPessoa)

        With CR77Lib.oSQL
            If .CR_Traduz(wSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: BuscaChave", 0)
                GoTo Sai01
            End If
        End With

        If mDset.EOF Then
            mChaveExiste = False
            BuscaChave = False
        Else
            mChaveExiste = True
            BuscaChave = True
        End If

        ' This line is reached only when the query actually ran. A translation failure jumps past
        ' it and keeps mBuscaChave False.
        mBuscaChave = True

Sai01:
        mDset = Nothing
        Exit Function

TrataErro:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
        mBuscaChave = False
        BuscaChave = False
        Resume Sai01

    End Function

    ''' <summary>
    ''' pModo 1 asks for an insert and any other value asks for an update. The key state recorded by
    ''' the last BuscaChave must agree with that request, otherwise error 45 (update of a missing
    ''' row) or error 15 (insert of an existing row) is shown and Retorno becomes 2.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        Dim mSQL As String = ""
        Dim mInclui As Short

        On Error GoTo TrataErro

        'Antes de salvar devemos verificar se a BuscaChave já foi feita ...
        If Not mBuscaChave Then
            CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mRetorno = 2
            Exit Sub
        End If

        ' Salva does not change mChaveExiste or mBuscaChave. After a successful insert, call
        ' BuscaChave again before saving the same key a second time, or a repeated pModo 1 will
        ' attempt another INSERT.
        If Not mChaveExiste Then
            If pModo = 1 Then
                mInclui = 1
            Else
                CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 1)
                mRetorno = 2
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 1)
                mRetorno = 2
                Exit Sub
            Else
                mInclui = 0
            End If
        End If

' The error handler can jump back to this label. When the error display returns 4, the statement
' is rebuilt from the current fields and executed again.
MontaSQL:
        If mInclui = 1 Then
            mSQL = "INSERT INTO CES_LOG_REAJUSTE("
            mSQL = mSQL & "CodEmpresa,"
            mSQL = mSQL & "CodIdentReaj,"
            mSQL = mSQL & "CodPessoa,"
            mSQL = mSQL & "CodClasse,"
            mSQL = mSQL & "NivelAnterior,"
            mSQL = mSQL & "ValorAnterior,"
            mSQL = mSQL & "NivelAtual,"
            mSQL = mSQL & "ValorAtual,"
            mSQL = mSQL & "Variacao)"
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "$[" & mCodEmpresa & "],"
            mSQL = mSQL & "$[" & mCodIdentReaj & "],"
            mSQL = mSQL & "%" & CStr(mCodPessoa) & ","
            mSQL = mSQL & "$[" & mCodClasse & "],"
            mSQL = mSQL & "%" & CStr(mNivelAnterior) & ","
            ' The # marker tags a floating-point value. The value is converted with CStr before
            ' CR_Traduz processes it.
            mSQL = mSQL & "#" & CStr(mValorAnterior) & ","
            mSQL = mSQL & "%" & CStr(mNivelAtual) & ","
            mSQL = mSQL & "#" & CStr(mValorAtual) & ","
            ' The VarPercentual property is stored in the column named Variacao.
            mSQL = mSQL & "#" & CStr(mVarPercentual) & ")"
        Else
            ' The UPDATE changes only the non-key columns and finds its row with the same three
            ' key values that BuscaChave checked.
            mSQL = "UPDATE CES_LOG_REAJUSTE SET "
            mSQL = mSQL & "CodClasse =$[" & mCodClasse & "],"
            mSQL = mSQL & "NivelAnterior = %" & CStr(mNivelAnterior) & ","
            mSQL = mSQL & "ValorAnterior = #" & CStr(mValorAnterior) & ","
            mSQL = mSQL & "NivelAtual = %" & CStr(mNivelAtual) & ","
            mSQL = mSQL & "ValorAtual = #" & CStr(mValorAtual) & ","
            mSQL = mSQL & "Variacao = #" & CStr(mVarPercentual)
            mSQL = mSQL & " WHERE CodEmpresa=$[" & mCodEmpresa & "]"
            mSQL = mSQL & " AND CodPessoa = %" & CStr(mCodPessoa)
            mSQL = mSQL & " AND CodIdentReaj = $[" & mCodIdentReaj & "]"
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                ' The statement runs without returning a recordset. Retorno becomes 0 only after
                ' this line has run without raising an error.
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Salva", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With

        mRetorno = 0

Sai01:
        Exit Sub

TrataErro:

        ' When the user chooses retry (the return value 4), control goes back to MontaSQL. Any
        ' other choice ends with Retorno set to 2.
        If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0) = 4 Then
            Resume MontaSQL
        End If
        mRetorno = 2
        Resume Sai01

    End Sub

    ''' <summary>
    ''' Counts the log rows for the company and reajuste identifier that have a matching PESSOA_PESS
    ''' and PESSOA_FIS_FUNC row, ignoring CodPessoa and mTotalSet. PESSOA_FUNC is not joined here,
    ''' so the count can be higher than the number of rows MontaSet returns. The method returns 0 on
    ''' an early exit or an error and does not set Retorno.
    ''' </summary>
    Public Function CalcNroRegs() As Integer
        Dim mDset As ADODB.Recordset
        Dim wSQL As String = ""

        On Error GoTo TrataErro

        If mTipoBanco = -1 Then
            CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: CalcNroRegs", 1)
            Exit Function
        End If


        wSQL = "SELECT COUNT(PES.pesCodPessoa) AS C"
        wSQL = wSQL & " FROM PESSOA_PESS PES,PESSOA_FIS_FUNC PFF,CES_LOG_REAJUSTE LOG"
        wSQL = wSQL & " WHERE PES.pesCodPessoa=PFF.pffCodPessoa"
        wSQL = wSQL & " AND PES.pesCodPessoa=LOG.CodPessoa"
        wSQL = wSQL & " AND LOG.CodEmpresa=$[" & mCodEmpresa & "]"
        wSQL = wSQL & " AND LOG.CodIdentReaj=$[" & mCodIdentReaj & "]"

        With CR77Lib.oSQL
            If .CR_Traduz(wSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: CalcNroRegs", 0)
                GoTo Sai01
            End If
        End With

        ' ADO looks up field names without regard to case, so "c" finds the column aliased as C.
        CalcNroRegs = mDset.Fields("c").Value

Sai01:
        mDset = Nothing
        Exit Function

TrataErro:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CalcNroRegs", 0)
        CalcNroRegs = 0
        Resume Sai01

    End Function

    ''' <summary>
    ''' Copies the current row of mDset into the fields behind the properties. Nullable numeric and
    ''' text columns become 0 or an empty string. CodIdentReaj is not read back, so it keeps the
    ''' value used in the query filter.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo TrataErro

        If mDset Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If

        If mDset.EOF Then
            mRetorno = 1
            Exit Sub
        End If

        mCodEmpresa = mDset.Fields("CodEmpresa").Value

        If IsDBNull(mDset.Fields("CodPessoa").Value) Then
            mCodPessoa = 0
        Else
            mCodPessoa = mDset.Fields("CodPessoa").Value
        End If

        If IsDBNull(mDset.Fields("CodClasse").Value) Then
            mCodClasse = ""
        Else
            mCodClasse = mDset.Fields("CodClasse").Value
        End If

        If IsDBNull(mDset.Fields("NivelAnterior").Value) Then
            mNivelAnterior = 0
        Else
            mNivelAnterior = mDset.Fields("NivelAnterior").Value
        End If

        If IsDBNull(mDset.Fields("ValorAnterior").Value) Then
            mValorAnterior = 0
        Else
            ' Money values pass through CR_fFormataValor before they are stored in the Double
            ' fields.
            mValorAnterior = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorAnterior").Value)
        End If

        If IsDBNull(mDset.Fields("NivelAtual").Value) Then
            mNivelAtual = 0
        Else
            mNivelAtual = mDset.Fields("NivelAtual").Value
        End If

        If IsDBNull(mDset.Fields("ValorAtual").Value) Then
            mValorAtual = 0
        Else
            mValorAtual = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorAtual").Value)
        End If

        mVarPercentual = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("Variacao").Value)
        mCodCargo = "" & mDset.Fields("pffCodCargo").Value
        ' Prefixing "0" and concatenating builds a string that is then converted to Integer. For
        ' example, a stored value of 4521 becomes "04521" and then 4521.
        mNroMatricula = 0 & mDset.Fields("pesMatrExterna").Value
        mNroRegistro = 0 & mDset.Fields("pffNroRegistro").Value
        mNroFilial = mDset.Fields("pesnroFilial").Value
        mNomePessoa = "" & mDset.Fields("pesNomeExtenso").Value
        If IsDBNull(mDset.Fields("pfuDtInicioContrato").Value) Then
            mDtInicioContrato = ""
        Else
            mDtInicioContrato = mDset.Fields("pfuDtInicioContrato").Value
        End If

        mRetorno = 0
        Exit Sub

TrataErro:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mRetorno = 2

    End Sub
    ''' <summary>
    ''' Deletes only the row that matches all three key values. Retorno becomes 0 when the statement
    ''' runs, even if no row matched. mChaveExiste is left as it was.
    ''' </summary>
    Public Sub Exclui()

        Dim wSQL As String = ""

        On Error GoTo TrataErro

        wSQL = "DELETE FROM CES_LOG_REAJUSTE"
        wSQL = wSQL & " WHERE CodEmpresa=$[" & mCodEmpresa & "]"
        wSQL = wSQL & " AND CodIdentReaj=$[" & mCodIdentReaj & "]"
        wSQL = wSQL & " AND CodPessoa = %" & CStr(mCodPessoa)
        With CR77Lib.oSQL
            If .CR_Traduz(wSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With

        mRetorno = 0

        Exit Sub

TrataErro:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mRetorno = 2

    End Sub
    ''' <summary>
    ''' Removes every log row for the company and reajuste identifier, and then the matching
    ''' CES_LOG_REAJUSTE_HEADER rows. If the first statement cannot be translated, the header delete
    ''' is never attempted.
    ''' </summary>
    Public Sub LimpaLog()

        Dim wSQL As String = ""

        On Error GoTo TrataErro

        wSQL = "DELETE FROM CES_LOG_REAJUSTE"
        wSQL = wSQL & " WHERE CodEmpresa=$[" & mCodEmpresa & "]"
        wSQL = wSQL & " AND CodIdentReaj=$[" & mCodIdentReaj & "]"
        With CR77Lib.oSQL
            If .CR_Traduz(wSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: LimpaLog", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With

        wSQL = "DELETE FROM CES_LOG_REAJUSTE_HEADER"
        wSQL = wSQL & " WHERE CodEmpresa=$[" & mCodEmpresa & "]"
        wSQL = wSQL & " AND CodIdentReaj=$[" & mCodIdentReaj & "]"
        With CR77Lib.oSQL
            If .CR_Traduz(wSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: LimpaLog", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With

        mRetorno = 0

        Exit Sub

TrataErro:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: LimpaLog", 0)
        mRetorno = 2

    End Sub

    ''' <summary>
    ''' Moves mDset one row forward and loads that row. Callers loop on Retorno = 0 after MontaSet,
    ''' and stop once it becomes 1.
    ''' </summary>
    Public Sub LeProximo()

        ' Errors raised by MoveNext are ignored. sMoveDados has its own handler, which sets
        ' Retorno to 2 when it fails.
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

        sMoveDados()

    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Closes only the cursor this class opened. The connection belongs to whoever set BDConexao
    ''' and stays open.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        If Not mDset Is Nothing AndAlso mDset.State <> 0 Then mDset.Close()
        mDset = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not checked. Both Dispose and a repeated call simply close the
    ''' recordset, and the On Error Resume Next in Class_Terminate_VB6 absorbs any error from that
    ''' close.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
