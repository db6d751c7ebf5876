' Runs a salary-table adjustment over an ADO connection that the caller supplies. The caller first
' sets the connection and the C-, N- and p- properties, then calls Inicializa to create or clear
' the destination table and its effective date. Next the caller opens a forward cursor with
' NivelAbre (levels) or BuscaPessoas (employees), advances it with NivelLeProximo or
' PessoaLeProximo, and reads the current row through the N- and P- properties. Helper functions
' count, check, read and insert levels, and other methods write or delete adjustment log rows.
' Setup, cursor and log methods report through Retorno: 0 for success or a loaded row, 1 for no
' data, 2 for an error.
Option Strict Off
Option Explicit On
Imports  VB = Microsoft.VisualBasic
Imports  Strings = Microsoft.VisualBasic.Strings

''' <summary>
''' Disposing the object closes any open recordsets through Class_Terminate_VB6.
''' </summary>
Friend Class o76ReajTabSalarial
    Implements System.IDisposable


    ''' <summary>
    ''' Shared connection, assigned through BD, that every query in the class runs on.
    ''' </summary>
    Dim mvarCn As ADODB.Connection
    ''' <summary>
    ''' mvarDNvl is the level cursor opened by NivelAbre and mvarDPes is the person cursor opened by
    ''' BuscaPessoas. All three are closed in Class_Terminate_VB6.
    ''' </summary>
    Dim mvarDNvl, mvarDLog, mvarDPes As ADODB.Recordset
    ''' <summary>
    ''' Status read through Retorno: 0 means done or a row was loaded, 1 means no row or end of
    ''' cursor, 2 means an error was reported.
    ''' </summary>
    Dim mvarRetorno As Short
    ''' <summary>
    ''' Passed to CR_FormatData for every date literal. It also gates transactions in Inicializa,
    ''' which begins one only when the value is neither 0 nor 2.
    ''' </summary>
    Dim mvarTipoBanco As Short
    Dim mvarTipoReaj As Short
    ''' <summary>
    ''' Company and group that key the destination table in Inicializa, NivelAbre and the level
    ''' count. mvarCodEmpresa also restricts the CES_CLASSE_CARGO subquery in the person queries.
    ''' </summary>
    Dim mvarCodGrupo, mvarCodEmpresa As String
    Dim mvarCodTabOrig, mvarDtVigOrig As String
    ''' <summary>
    ''' Code, name and effective date of the destination table that Inicializa creates or prepares.
    ''' </summary>
    Dim mvarCodTabDest, mvarNomeTbDest, mvarDtVigDest As String
    ''' <summary>
    ''' Written unquoted as the last value of a new CES_TABSAL_HEADER row.
    ''' </summary>
    Dim mvarBaseValor As Short
    Dim mvarCodTabAtual, mvarDtVigAtual As String
    ''' <summary>
    ''' Union written into a newly created header. This differs from mCodSindicato, which filters
    ''' persons.
    ''' </summary>
    Dim mvarCodSindicato As String

    'Variaveis de Pessoas
    Dim mpffCodPessoa As Integer
    ''' <summary>
    ''' Person fields, overwritten from the current mvarDPes row by sMoveDadosPes each time the
    ''' person cursor moves.
    ''' </summary>
    Dim mpffCodCargo As String
    Dim mpffNivelSalarial As Short
    Dim mpffCodClasse As String
    Dim mpffValorSalario As Double
    Dim mpffNroRegistro As Integer
    Dim mpffCodSindicato As String
    'Variáveis da Matricula
    Dim mmteCodEmpresa As String
    ''' <summary>
    ''' Filled from mteNroMatrExterno, which is also the sort key of the BuscaPessoas cursor.
    ''' </summary>
    Dim mmteNroMatrExt As Integer
    ''' <summary>
    ''' Group set through pCodGrupo. The person queries use it both as the pffCodTabSalarial filter
    ''' and as the group in the CES_CLASSE_CARGO subquery.
    ''' </summary>
    Dim mvarPCodGrupo As String

    'Variaveis Niveis
    Dim mnvsCodTabela As String
    ''' <summary>
    ''' Level fields, filled by sMoveDadosNvl. Before NivelAbre and CalcNroNiveis they also serve as
    ''' input: the table, group and date these hold choose which levels are read or counted.
    ''' </summary>
    Dim mnvsCodGrupo As String
    Dim mnvsDataInicVigencia As String
    Dim mnvsCodClasse As String
    Dim mnvsNroNivel As Short
    Dim mnvsValorNivel As Double
    Dim mnvsAdmissional As Short

    ''' <summary>
    ''' A value of 1 adds the pffCodTabSalarial filter to BuscaPessoas and CalcNroPessoas.
    ''' </summary>
    Dim mvarVincMultplGrupoCargo As Short

    ''' <summary>
    ''' Union used as the person filter when mTabVincSind is 1.
    ''' </summary>
    Dim mCodSindicato As String
    ''' <summary>
    ''' A value of 1 makes BuscaPessoas and CalcNroPessoas keep only persons of mCodSindicato.
    ''' </summary>
    Dim mTabVincSind As Short

    Public WriteOnly Property TabVincSind() As Short
        Set(ByVal Value As Short)
            mTabVincSind = Value
        End Set
    End Property
    Public WriteOnly Property CodSindicato() As String
        Set(ByVal Value As String)
            mCodSindicato = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting these person properties overwrites what the cursor loaded. The next PessoaLeProximo
    ''' replaces them again.
    ''' </summary>
    Public Property PCodPessoa() As Integer
        Get
            PCodPessoa = mpffCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mpffCodPessoa = Value
        End Set
    End Property
    Public Property pCodCargo() As String
        Get
            pCodCargo = mpffCodCargo
        End Get
        Set(ByVal Value As String)
            mpffCodCargo = Value
        End Set
    End Property
    ''' <summary>
    ''' Company for the MATRICULA_EXTERNA filter in the person queries. The table-side company comes
    ''' from CCodEmpresa instead.
    ''' </summary>
    Public WriteOnly Property pCodEmpresa() As String
        Set(ByVal Value As String)
            mmteCodEmpresa = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored in mvarPCodGrupo, which both person queries read.
    ''' </summary>
    Public WriteOnly Property pCodGrupo() As String
        Set(ByVal Value As String)
            mvarPCodGrupo = Value
        End Set
    End Property
    Public Property PCodSindicato() As String
        Get
            PCodSindicato = mpffCodSindicato
        End Get
        Set(ByVal Value As String)
            mpffCodSindicato = Value
        End Set
    End Property
    Public Property PNivelSalarial() As Short
        Get
            PNivelSalarial = mpffNivelSalarial
        End Get
        Set(ByVal Value As Short)
            mpffNivelSalarial = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only. It is empty when the person row has a null pffCodClasse.
    ''' </summary>
    Public ReadOnly Property PCodClasse() As String
        Get
            PCodClasse = mpffCodClasse
        End Get
    End Property
    Public Property PValorSalario() As Double
        Get
            PValorSalario = mpffValorSalario
        End Get
        Set(ByVal Value As Double)
            mpffValorSalario = Value
        End Set
    End Property
    ''' <summary>
    ''' External registration number of the current person row.
    ''' </summary>
    Public ReadOnly Property pNroMatricula() As Integer
        Get
            pNroMatricula = mmteNroMatrExt
        End Get
    End Property
    ''' <summary>
    ''' Zero when the person row has a null pffNroRegistro.
    ''' </summary>
    Public ReadOnly Property PNroRegistro() As Integer
        Get
            PNroRegistro = mpffNroRegistro
        End Get
    End Property

    '###################################################

    Public Property NCodTabela() As String
        Get
            ' Set before NivelAbre or CalcNroNiveis to choose the table. Reading the level cursor
            ' replaces it with the row's value.
            NCodTabela = mnvsCodTabela
        End Get
        Set(ByVal Value As String)
            mnvsCodTabela = Value
        End Set
    End Property
    Public Property NCodGrupo() As String
        Get
            NCodGrupo = mnvsCodGrupo
        End Get
        Set(ByVal Value As String)
            mnvsCodGrupo = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to CR_FormatData, so it must be in a form that routine accepts for the current
    ''' TipoBanco.
    ''' </summary>
    Public Property NDataInicVigencia() As String
        Get
            NDataInicVigencia = mnvsDataInicVigencia
        End Get
        Set(ByVal Value As String)
            mnvsDataInicVigencia = Value
        End Set
    End Property
    Public Property NCodClasse() As String
        Get
            NCodClasse = mnvsCodClasse
        End Get
        Set(ByVal Value As String)
            mnvsCodClasse = Value
        End Set
    End Property
    Public Property NNroNivel() As Short
        Get
            NNroNivel = mnvsNroNivel
        End Get
        Set(ByVal Value As Short)
            mnvsNroNivel = Value
        End Set
    End Property
    Public WriteOnly Property VincMultplGrupoCargo() As Short
        Set(ByVal Value As Short)
            mvarVincMultplGrupoCargo = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the value after CR_fFormataValor has processed the stored ValorNivel.
    ''' </summary>
    Public Property NValorNivel() As Double
        Get
            NValorNivel = mnvsValorNivel
        End Get
        Set(ByVal Value As Double)
            mnvsValorNivel = Value
        End Set
    End Property
    ''' <summary>
    ''' Zero when the level row has a null Admissional, because of the "0 &amp;" conversion in
    ''' sMoveDadosNvl.
    ''' </summary>
    Public Property NAdmissional() As Short
        Get
            NAdmissional = mnvsAdmissional
        End Get
        Set(ByVal Value As Short)
            mnvsAdmissional = Value
        End Set
    End Property


    '###################################################

    'Ponteiro para a Conexão (setado de fora)
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            ' Only Inicializa checks this for Nothing. In the other methods a missing connection
            ' makes Execute fail, which sends them to their error handlers.
            mvarCn = Value
        End Set
    End Property

    'Conter o Resultado da Operação
    Public ReadOnly Property Retorno() As Short
        Get
            ' Callers check this after each setup, cursor or log call. The count, lookup and
            ' insert functions report through their return values instead.
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' Set this before any call that builds a date literal or may open a transaction.
    ''' </summary>
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property
    Public WriteOnly Property CCodGrupo() As String
        Set(ByVal Value As String)
            mvarCodGrupo = Value
        End Set
    End Property
    Public WriteOnly Property CCodEmpresa() As String
        Set(ByVal Value As String)
            mvarCodEmpresa = Value
        End Set
    End Property
    Public WriteOnly Property CCodTabOrig() As String
        Set(ByVal Value As String)
            mvarCodTabOrig = Value
        End Set
    End Property
    Public WriteOnly Property CDtVigOrig() As String
        Set(ByVal Value As String)
            mvarDtVigOrig = Value
        End Set
    End Property
    ''' <summary>
    ''' Key of the table that Inicializa creates, or whose levels it deletes when the effective date
    ''' already exists.
    ''' </summary>
    Public WriteOnly Property CCodTabDest() As String
        Set(ByVal Value As String)
            mvarCodTabDest = Value
        End Set
    End Property
    ''' <summary>
    ''' Written as Denominacao only when Inicializa has to create the header.
    ''' </summary>
    Public WriteOnly Property CNomeTbDest() As String
        Set(ByVal Value As String)
            mvarNomeTbDest = Value
        End Set
    End Property
    Public WriteOnly Property CDtVigDest() As String
        Set(ByVal Value As String)
            mvarDtVigDest = Value
        End Set
    End Property
    Public WriteOnly Property CBaseValor() As Short
        Set(ByVal Value As Short)
            mvarBaseValor = Value
        End Set
    End Property
    Public WriteOnly Property CCodTabAtual() As String
        Set(ByVal Value As String)
            mvarCodTabAtual = Value
        End Set
    End Property
    Public WriteOnly Property CDtVigAtual() As String
        Set(ByVal Value As String)
            mvarDtVigAtual = Value
        End Set
    End Property
    Public WriteOnly Property CCodSindicato() As String
        Set(ByVal Value As String)
            mvarCodSindicato = Value
        End Set
    End Property


    'Inicializa o reajuste
    Public Sub Inicializa()
        ' Any runtime error jumps to L1, which reports it, rolls back if a transaction was
        ' started, and leaves Retorno at 2.
        On Error GoTo L1
        Dim mvarConsulta As String
        Dim mvarAchouHeader As Short
        Dim mvarTransacao As Boolean

        ' Without a connection the method shows error 1002 and returns 2 before touching the
        ' database.
        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: Inicializa", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        mvarTransacao = False

        mvarConsulta = "SELECT * FROM CES_TABSAL_HEADER"
        mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "'"
        mvarConsulta = mvarConsulta & " AND Codgrupo='" & SqlTexto(mvarCodGrupo) & "'"
        mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(mvarCodTabDest) & "'"
        ' mvarAchouHeader records what exists: 0 means no header, 1 means a header but no row for
        ' mvarDtVigDest, 2 means both exist.
        If mvarCn.Execute(mvarConsulta, , 0).EOF Then
            mvarAchouHeader = 0
        Else
            mvarAchouHeader = 1
            'Busca a vigência desta tabela (Tem que existir a vigência)
            mvarConsulta = "SELECT * FROM CES_TABSAL_VIGENCIA "
            mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "'"
            mvarConsulta = mvarConsulta & " AND Codgrupo='" & SqlTexto(mvarCodGrupo) & "'"
            mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(mvarCodTabDest) & "'"
            mvarConsulta = mvarConsulta & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mvarDtVigDest, mvarTipoBanco)
            ' When the effective date already exists, its levels are cleared so the destination
            ' can be filled again. Nothing is inserted later in that case.
            If Not mvarCn.Execute(mvarConsulta, , 0).EOF Then
                mvarAchouHeader = 2
                ' This delete runs before BeginTrans, so a later rollback does not restore the
                ' removed levels.
                mvarConsulta = "DELETE FROM CES_TABSAL_NIVEL "
                mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "'"
                mvarConsulta = mvarConsulta & " AND Codgrupo='" & SqlTexto(mvarCodGrupo) & "'"
                mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(mvarCodTabDest) & "'"
                mvarConsulta = mvarConsulta & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mvarDtVigDest, mvarTipoBanco)
                mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
            End If
        End If

        ' With Option Strict Off, the comparison yields -1 or 0 and is combined bitwise with the
        ' Short. For example, a value of 1 gives -1 And 1 = 1, so a transaction opens. Values of 0
        ' or 2 give 0, so the inserts run without one.
        If mvarTipoBanco <> 2 And mvarTipoBanco Then
            mvarCn.BeginTrans()
        End If

        ' Marks that the insert phase has started. The error handler still applies the same
        ' TipoBanco test before calling RollbackTrans, so no rollback is attempted when no
        ' transaction was begun.
        mvarTransacao = True
        'Inclui o Header se o mesmo não estiver sido incluso
        If mvarAchouHeader = 0 Then
            ' New table: the header and its first effective date are inserted together, and the
            ' date starts with Ativa = 0.
            mvarConsulta = "INSERT INTO CES_TABSAL_HEADER (CodEmpresa,CodGrupo,CodTabela,Denominacao,CodSindicato,BaseValor)"
            mvarConsulta = mvarConsulta & " VALUES("
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodEmpresa) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodGrupo) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodTabDest) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarNomeTbDest) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodSindicato) & "',"
            mvarConsulta = mvarConsulta & mvarBaseValor & ")"
            mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

            mvarConsulta = "INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa,CodGrupo,CodTabela,DataVigencia,Ativa)"
            mvarConsulta = mvarConsulta & " VALUES("
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodEmpresa) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodGrupo) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodTabDest) & "',"
            mvarConsulta = mvarConsulta & CR77Lib.oLib.CR_FormatData(mvarDtVigDest, mvarTipoBanco) & ",0)"
            mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
        ElseIf mvarAchouHeader = 1 Then
            'Header existe, mas não tem a vigência
            mvarConsulta = "INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa,CodGrupo,CodTabela,DataVigencia,Ativa)"
            ' The header already exists, so only the missing effective date is added, also with
            ' Ativa = 0.
            mvarConsulta = mvarConsulta & " VALUES("
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodEmpresa) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodGrupo) & "',"
            mvarConsulta = mvarConsulta & "'" & SqlTexto(mvarCodTabDest) & "',"
            mvarConsulta = mvarConsulta & CR77Lib.oLib.CR_FormatData(mvarDtVigDest, mvarTipoBanco) & ",0)"
            mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
        End If

        ' The commit is gated by the same TipoBanco test as BeginTrans, so commit and begin always
        ' pair up.
        If mvarTipoBanco <> 2 And mvarTipoBanco Then
            mvarCn.CommitTrans()
        End If

        mvarTransacao = False

        mvarRetorno = 0
L0:
        Exit Sub
L1:
        ' Errors here go to CR_TrataErros, unlike most methods in the class, which use
        ' CR_ExibeErros.
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Inicializa")
        If mvarTransacao Then
            mvarTransacao = False
            If mvarTipoBanco <> 2 And mvarTipoBanco Then
                mvarCn.RollbackTrans()
            End If
        End If
        mvarRetorno = 2
        ' Resuming at L0 leaves the method with Retorno at 2.
        Resume L0
    End Sub

    Private Sub sMoveDadosNvl()
        ' Copies the current level row into the mnvs fields. It sets Retorno to 1 when the cursor
        ' is missing or at its end, and to 2 if a field read fails.
        On Error GoTo L0
        If mvarDNvl Is Nothing Then
            mvarRetorno = 1
        ElseIf mvarDNvl.EOF Then
            mvarRetorno = 1
        Else
            mnvsCodGrupo = mvarDNvl.Fields("CodGrupo").Value
            mnvsCodTabela = mvarDNvl.Fields("CodTabela").Value
            mnvsDataInicVigencia = mvarDNvl.Fields("DataVigencia").Value
            mnvsCodClasse = mvarDNvl.Fields("CodClasse").Value
            mnvsNroNivel = mvarDNvl.Fields("NroNivel").Value
            ' ValorNivel goes through CR_fFormataValor before it is stored as a Double.
            mnvsValorNivel = CR77Lib.oLib.CR_fFormataValor(mvarDNvl.Fields("ValorNivel").Value)
            ' Prefixing "0" turns a null Admissional into "0", which converts to 0. A stored 1
            ' becomes "01", which converts to 1.
            mnvsAdmissional = 0 & mvarDNvl.Fields("Admissional").Value
            mvarRetorno = 0
        End If
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados(Nvl)", 0)
        mvarRetorno = 2
    End Sub
    Private Sub sMoveDadosPes()
        ' Copies the current person row into the mpff and mmte fields, with the same 0, 1 and 2
        ' result codes as sMoveDadosNvl.
        On Error GoTo L0
        If mvarDPes Is Nothing Then
            mvarRetorno = 1
        ElseIf mvarDPes.EOF Then
            mvarRetorno = 1
        Else
            mpffCodPessoa = mvarDPes.Fields("pffCodPessoa").Value
            mpffCodCargo = mvarDPes.Fields("pffCodCargo").Value
            mpffNivelSalarial = mvarDPes.Fields("pffNivelSalarial").Value
            ' Concatenating with "" turns a null class into an empty string instead of raising an
            ' error.
            mpffCodClasse = "" & mvarDPes.Fields("pffCodClasse").Value
            mpffValorSalario = mvarDPes.Fields("pffValorSalario").Value
            mmteNroMatrExt = mvarDPes.Fields("mteNroMatrExterno").Value
            ' A null registration number is stored as 0, which PNroRegistro then returns.
            If IsDBNull(mvarDPes.Fields("pffNroRegistro").Value) Then
                mpffNroRegistro = 0
            Else
                mpffNroRegistro = mvarDPes.Fields("pffNroRegistro").Value
            End If
            mpffCodSindicato = "" & mvarDPes.Fields("pffCodSindicato").Value
            mvarRetorno = 0
        End If
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(Pes)")
        mvarRetorno = 2
    End Sub

    'Abre o conjunto de Niveis da Nova Tabela
    Public Sub NivelAbre()
        ' Reads the levels of the table and date held in NCodTabela and NDataInicVigencia, for the
        ' company and group set through CCodEmpresa and CCodGrupo. The first row is loaded at
        ' once.
        Dim mvarConsulta As String

        On Error GoTo L0

        mvarConsulta = "SELECT * FROM CES_TABSAL_NIVEL"
        ' Any cursor left open by an earlier call is closed first, so reopening does not leak it.
        If Not mvarDNvl Is Nothing AndAlso mvarDNvl.State = ADODB.ObjectStateEnum.adStateOpen Then mvarDNvl.Close()
        mvarDNvl = Nothing
        mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "'"
        mvarConsulta = mvarConsulta & " AND CodGrupo='" & SqlTexto(mvarCodGrupo) & "'"
        mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(mnvsCodTabela) & "'"
        mvarConsulta = mvarConsulta & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mnvsDataInicVigencia, mvarTipoBanco)
        ' Levels arrive grouped by class and in ascending level number, the order NivelLeProximo
        ' then walks.
        mvarConsulta = mvarConsulta & " ORDER BY CodClasse, NroNivel ASC"
        mvarDNvl = mvarCn.Execute(mvarConsulta, , 0)
        ' An empty result sets Retorno to 1 and leaves the mnvs fields unchanged.
        If mvarDNvl.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDadosNvl()
        End If
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: NivelAbre", 0)
        mvarRetorno = 2
    End Sub


    'Busca as pessoas que serão reajústadas
    Public Sub BuscaPessoas()
        ' Opens the person cursor and loads its first row. The result codes are 0 when a row was
        ' loaded, 1 when nobody matched, and 2 on error.
        On Error GoTo L0

        Dim wSql As String

        '# Criando a consulta dos grupos que serão reajustados
        wSql = "SELECT P.pffCodPessoa, P.pffNroRegistro,P.pffCodCargo,P.pffNivelSalarial,P.pffCodClasse,"
        wSql = wSql & " P.pffCodSindicato,P.pffValorSalario,"
        wSql = wSql & " M.mteNroMatrExterno"
        wSql = wSql & " FROM  MATRICULA_EXTERNA M,PESSOA_FIS_FUNC P"
        wSql = wSql & " WHERE M.mteCodPessoa=P.pffCodPessoa"
        ' Persons are excluded when their last situation is '3', when they are candidates, or when
        ' their salary level is 0.
        wSql = wSql & " AND M.mteUltSituacao<>'3'"
        wSql = wSql & " AND M.mteCandidato=0"
        wSql = wSql & " AND M.mteCodEmpresa='" & SqlTexto(mmteCodEmpresa) & "'"
        wSql = wSql & " AND P.pffNivelSalarial <> 0"

        If mvarVincMultplGrupoCargo = 1 Then
            wSql = wSql & " AND P.pffCodTabSalarial = '" & SqlTexto(mvarPCodGrupo) & "'"
        End If
        '# Verifica se a tabela salarial será por sindicato
        If mTabVincSind = 1 Then
            ' This union filter is applied only when TabVincSind was set to 1.
            wSql = wSql & " AND P.pffCodSindicato = '" & SqlTexto(mCodSindicato) & "'"
        End If

        ' Keeps only persons whose position is linked to the group in CES_CLASSE_CARGO for the
        ' table-side company.
        wSql = wSql & " AND P.pffCodCargo IN"
        wSql = wSql & " (SELECT CodCargo FROM CES_CLASSE_CARGO"
        wSql = wSql & " WHERE CodGrupo='" & SqlTexto(mvarPCodGrupo) & "' AND CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "')"

        ' Persons come back in registration-number order.
        wSql = wSql & " ORDER BY M.mteNroMatrExterno"
        mvarDPes = mvarCn.Execute(wSql, , 0)
        If mvarDPes.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDadosPes()
        End If
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaPessoas", 0)
        mvarRetorno = 2
    End Sub


    '### Rotina que faz a contagem dos niveis existentes na tabela salarial
    Public Function CalcNroNiveis() As Short
        ' Counts the levels of the table and date in NCodTabela and NDataInicVigencia. It uses the
        ' group in NCodGrupo, not CCodGrupo, and returns 0 on error or when no row comes back.
        On Error GoTo L1

        Dim ConsultaSql As String
        Dim rec As ADODB.Recordset

        ConsultaSql = "SELECT Count(NroNivel) As CN "
        ConsultaSql = ConsultaSql & " FROM CES_TABSAL_NIVEL"
        ConsultaSql = ConsultaSql & " WHERE CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "'"
        ConsultaSql = ConsultaSql & " AND CodGrupo='" & SqlTexto(mnvsCodGrupo) & "'"
        ConsultaSql = ConsultaSql & " AND CodTabela='" & SqlTexto(mnvsCodTabela) & "'"
        ConsultaSql = ConsultaSql & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mnvsDataInicVigencia, mvarTipoBanco)


        rec = mvarCn.Execute(ConsultaSql, , 0)
        If rec.EOF Then
            CalcNroNiveis = 0
        Else
            ' COUNT returns a single row, so this branch holds the count, which is 0 for an empty
            ' table.
            CalcNroNiveis = rec.Fields("CN").Value
        End If
L0:
        rec = Nothing
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CalcNroNiveis", 0)
        CalcNroNiveis = 0
        Resume L0
    End Function

    '### Rotina que faz a contagem de pessoas da tabela salarial
    Public Function CalcNroPessoas() As Integer
        ' Applies the same joins and filters as BuscaPessoas, without ORDER BY, so the result
        ' matches the rows that cursor would return. Keep both queries in step when changing
        ' either one. The function returns 0 on error.
        On Error GoTo L1

        Dim ConsultaSql As String
        Dim rec As ADODB.Recordset

        ConsultaSql = "SELECT COUNT(M.mteCodPessoa) AS C"
        ConsultaSql = ConsultaSql & " FROM  MATRICULA_EXTERNA M,PESSOA_FIS_FUNC P"
        ConsultaSql = ConsultaSql & " WHERE M.mteCodPessoa=P.pffCodPessoa"
        ConsultaSql = ConsultaSql & " AND M.mteUltSituacao<>'3'"
        ConsultaSql = ConsultaSql & " AND M.mteCandidato=0"
        ConsultaSql = ConsultaSql & " AND M.mteCodEmpresa='" & SqlTexto(mmteCodEmpresa) & "'"
        ConsultaSql = ConsultaSql & " AND P.pffNivelSalarial <> 0"

        If mvarVincMultplGrupoCargo = 1 Then
            ConsultaSql = ConsultaSql & " AND P.pffCodTabSalarial = '" & SqlTexto(mvarPCodGrupo) & "'"
        End If
        '# Verifica se a tabela salarial será por sindicato
        If mTabVincSind = 1 Then
            ConsultaSql = ConsultaSql & " AND P.pffCodSindicato = '" & SqlTexto(mCodSindicato) & "'"
        End If
        ConsultaSql = ConsultaSql & " AND P.pffCodCargo IN"
        ConsultaSql = ConsultaSql & " (SELECT CodCargo FROM CES_CLASSE_CARGO"
        ConsultaSql = ConsultaSql & " WHERE CodGrupo='" & SqlTexto(mvarPCodGrupo) & "' AND CodEmpresa='" & SqlTexto(mvarCodEmpresa) & "')"


        rec = mvarCn.Execute(ConsultaSql, , 0)
        If rec.EOF Then
            CalcNroPessoas = 0
        Else
            ' The lowercase field name "c" matches the alias "C" because ADO looks up field names
            ' without regard to case.
            CalcNroPessoas = rec.Fields("c").Value
        End If
L0:
        rec = Nothing
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CalcNroPessoas", 0)
        CalcNroPessoas = 0
        Resume L0
    End Function

    'Determina se há Nivel com a Classe passada
    Public Function ExisteNivel(ByVal pEmp As String, ByVal pGrupo As String, ByVal pTab As String, ByVal pVig As Object, ByVal pClasse As String, ByVal pNivel As Short) As Boolean

        ' True only when a level with exactly this key exists. It returns False both when none
        ' exists and after a reported error.
        On Error GoTo L1

        Dim mvarConsulta As String

        mvarConsulta = "SELECT * FROM CES_TABSAL_NIVEL"
        ExisteNivel = False
        mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(pEmp) & "'"
        mvarConsulta = mvarConsulta & " AND CodGrupo='" & SqlTexto(pGrupo) & "'"
        mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(pTab) & "'"
        mvarConsulta = mvarConsulta & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(pVig, mvarTipoBanco)
        mvarConsulta = mvarConsulta & " AND CodClasse='" & SqlTexto(pClasse) & "'"
        mvarConsulta = mvarConsulta & " AND NroNivel=" & pNivel
        ' Only whether a row exists is checked; the opened recordset is not kept.
        If Not mvarCn.Execute(mvarConsulta, , 0).EOF Then
            ExisteNivel = True
        End If
        Exit Function
L0:
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: ExisteNivel", 0)
        ExisteNivel = False
        Resume L0
    End Function

    ''' <summary>
    ''' Adds one row to CES_LOG_REAJUSTE. Retorno becomes 0 on success and 2 on a runtime error.
    ''' </summary>
    Public Sub EscreveLog(ByVal pEmp As String, ByVal pCdPessoa As Object, ByVal pClasse As String, ByVal pNant As Short, ByVal pVAnt As Double, ByVal pNAtu As Short, ByVal pVAtu As Double, ByVal pVariacao As Double, ByVal pCodIdentReaj As String)
        On Error GoTo L1
        Dim wsql As String

        wsql = "INSERT INTO CES_LOG_REAJUSTE("
        wsql = wsql & "CodEmpresa,"
        wsql = wsql & "CodIdentReaj,"
        wsql = wsql & "CodPessoa,"
        wsql = wsql & "CodClasse,"
        wsql = wsql & "NivelAnterior,"
        wsql = wsql & "ValorAnterior,"
        wsql = wsql & "NivelAtual,"
        wsql = wsql & "ValorAtual,"
        wsql = wsql & "Variacao)"
        wsql = wsql & " VALUES ("
        ' The markers before each value ($[...], % and #) make up a template for
        ' CR77Lib.oSQL.CR_Traduz, and CR_SQLGerado holds the statement that is actually executed.
        wsql = wsql & "$[" & pEmp & "],"
        wsql = wsql & "$[" & pCodIdentReaj & "],"
        wsql = wsql & "%" & pCdPessoa & ","
        wsql = wsql & "$[" & pClasse & "],"
        wsql = wsql & "%" & pNant & ","
        wsql = wsql & "#" & pVAnt & ","
        wsql = wsql & "%" & pNAtu & ","
        wsql = wsql & "#" & pVAtu & ","
        wsql = wsql & "#" & pVariacao & ")"


        With CR77Lib.oSQL
            If .CR_Traduz(wsql, False) Then
                mvarCn.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: EscreveLog", 0)
                ' When translation fails, the error is shown and the method returns without
                ' changing Retorno, so the caller still sees the previous status.
                Exit Sub
            End If
        End With

        mvarRetorno = 0
L0:
        Exit Sub
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: EscreveLog", 0)
        mvarRetorno = 2
        Resume L0
    End Sub

    'Insere um nivel com a Classe e numero passados
    Public Function InsereNivel(ByVal pModo As Short, ByVal pEmp As String, ByVal pGrupo As String, ByVal pTab As String, ByVal pVig As Object, ByVal pClasse As String, ByVal pNivel As Short, ByVal pValor As Double, ByVal pAdmin As Short) As Short
        ' Inserts a level row and returns the level number it used. It returns 0 on error, without
        ' showing the error.
        On Error GoTo L1
        Dim mvarConsulta As String
        Dim mvarNRec As ADODB.Recordset
        Dim mvarNNivel As Short

        ' A nonzero pModo ignores pNivel and appends after the class's existing levels. For
        ' example, a class that already has 3 levels gets level 4.
        If pModo Then
            mvarConsulta = "SELECT Count(NroNivel) As C"
            mvarConsulta = mvarConsulta & " FROM CES_TABSAL_NIVEL "
            mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(pEmp) & "'"
            mvarConsulta = mvarConsulta & " AND CodGrupo='" & SqlTexto(pGrupo) & "'"
            mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(pTab) & "'"
            mvarConsulta = mvarConsulta & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(pVig, mvarTipoBanco)
            mvarConsulta = mvarConsulta & " AND CodClasse='" & SqlTexto(pClasse) & "'"
            mvarNRec = mvarCn.Execute(mvarConsulta, , 0)
            ' COUNT always returns a row, so no EOF check is needed before reading the count.
            mvarNNivel = mvarNRec.Fields("c").Value + 1
            mvarNRec.Close()
        Else
            mvarNNivel = pNivel
        End If

        mvarConsulta = "INSERT INTO CES_TABSAL_NIVEL "
        mvarConsulta = mvarConsulta & " (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel, ValorNivel, Admissional)"
        mvarConsulta = mvarConsulta & " VALUES("
        mvarConsulta = mvarConsulta & "'" & SqlTexto(pEmp) & "',"
        mvarConsulta = mvarConsulta & "'" & SqlTexto(pGrupo) & "',"
        mvarConsulta = mvarConsulta & "'" & SqlTexto(pTab) & "',"
        mvarConsulta = mvarConsulta & CR77Lib.oLib.CR_FormatData(pVig, mvarTipoBanco) & ","
        mvarConsulta = mvarConsulta & "'" & SqlTexto(pClasse) & "',"
        mvarConsulta = mvarConsulta & mvarNNivel & ","
        ' The value goes through CR_DesformatVlr before it is written into the SQL.
        mvarConsulta = mvarConsulta & CR77Lib.oLib.CR_DesformatVlr(pValor) & ","
        mvarConsulta = mvarConsulta & pAdmin & ")"
        mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
        ' Returning here skips L0, so 0 is returned only when the error handler has run.
        Return mvarNNivel

L0:
        Exit Function
L1:
        InsereNivel = 0
        Resume L0
    End Function

    'Obtem o Valor de um Nivel com a Classe e numero passados
    Public Function GetValor(ByVal pEmp As String, ByVal pGrupo As String, ByVal pTab As String, ByVal pVig As String, ByVal pClasse As String, ByVal pNivel As Short) As Double
        ' Reads one level value. It returns 0 when the level does not exist and -1 after a
        ' reported error, so callers can tell the two cases apart.
        On Error GoTo L1

        Dim mvarConsulta As String
        Dim mvarNRec As ADODB.Recordset

        mvarConsulta = "SELECT ValorNivel FROM CES_TABSAL_NIVEL"
        mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(pEmp) & "'"
        mvarConsulta = mvarConsulta & " AND CodGrupo='" & SqlTexto(pGrupo) & "'"
        mvarConsulta = mvarConsulta & " AND CodTabela='" & SqlTexto(pTab) & "'"
        mvarConsulta = mvarConsulta & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(pVig, mvarTipoBanco)
        mvarConsulta = mvarConsulta & " AND CodClasse='" & SqlTexto(pClasse) & "'"
        mvarConsulta = mvarConsulta & " AND NroNivel=" & pNivel
        mvarNRec = mvarCn.Execute(mvarConsulta, , 0)
        If mvarNRec.EOF Then
            GetValor = 0
        Else
            GetValor = CR77Lib.oLib.CR_fFormataValor(mvarNRec.Fields("ValorNivel").Value)
        End If
L0:
        ' Reached on both the normal and the error path, so the lookup recordset is closed either
        ' way.
        If Not mvarNRec Is Nothing AndAlso mvarNRec.State = ADODB.ObjectStateEnum.adStateOpen Then mvarNRec.Close()
        mvarNRec = Nothing
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: GetValor", 0)
        GetValor = -1
        Resume L0
    End Function

    ''' <summary>
    ''' Deletes one adjustment's log for a company. The detail rows in CES_LOG_REAJUSTE go first,
    ''' then the CES_LOG_REAJUSTE_HEADER row. Retorno becomes 0, or 2 after a reported error.
    ''' </summary>
    Public Sub ExcluiLog(ByVal pEmp As String, ByVal pCodIdentReaj As String)
        On Error GoTo L0
        Dim mvarConsulta As String
        mvarConsulta = "DELETE FROM CES_LOG_REAJUSTE"
        mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(pEmp) & "'"
        mvarConsulta = mvarConsulta & " AND CodIdentReaj='" & SqlTexto(pCodIdentReaj) & "'"
        mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

        ' The two deletes run without a transaction, so an error here leaves the detail rows
        ' already deleted.
        mvarConsulta = "DELETE FROM CES_LOG_REAJUSTE_HEADER"
        mvarConsulta = mvarConsulta & " WHERE CodEmpresa='" & SqlTexto(pEmp) & "'"
        mvarConsulta = mvarConsulta & " AND CodIdentReaj='" & SqlTexto(pCodIdentReaj) & "'"
        mvarCn.Execute(mvarConsulta, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
        mvarRetorno = 0
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: LogExclui", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' An error from MoveNext sets Retorno to 2. Callers should loop while Retorno is 0 and stop at 1 or 2.
    ''' </summary>
    Public Sub NivelLeProximo()

        On Error Resume Next

        If mvarDNvl Is Nothing Then
            mvarRetorno = 1
        Else
            Err.Clear()
            mvarDNvl.MoveNext()
            ' Because of Resume Next, a MoveNext failure is caught here instead of jumping to a
            ' handler.
            If Err.Number <> 0 Then
                mvarRetorno = 2
            ElseIf mvarDNvl.EOF Then
                mvarRetorno = 1
            Else
                Call sMoveDadosNvl()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Advances the person cursor. Like NivelLeProximo, it sets Retorno to 1 at the end, to 2 if
    ''' MoveNext fails, and otherwise reloads the person fields.
    ''' </summary>
    Public Sub PessoaLeProximo()

        On Error Resume Next

        If mvarDPes Is Nothing Then
            mvarRetorno = 1
        Else
            Err.Clear()
            mvarDPes.MoveNext()
            If Err.Number <> 0 Then
                mvarRetorno = 2
            ElseIf mvarDPes.EOF Then
                mvarRetorno = 1
            Else
                Call sMoveDadosPes()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its quoted SQL literal. For example, O'Brien
    ''' becomes O''Brien.
    ''' </summary>
    Private Function SqlTexto(ByVal pValor As String) As String
        SqlTexto = Replace(pValor, "'", "''")
    End Function

    Private Sub Class_Initialize_VB6()
    End Sub

    Private Sub Class_Terminate_VB6()

        ' Resume Next lets the cleanup continue when a recordset is already closed and Close
        ' raises an error.
        On Error Resume Next

        If Not mvarDNvl Is Nothing Then mvarDNvl.Close()
        mvarDNvl = Nothing
        If Not mvarDLog Is Nothing Then mvarDLog.Close()
        mvarDLog = Nothing
        If Not mvarDPes Is Nothing Then mvarDPes.Close()
        mvarDPes = Nothing


    End Sub

    ''' <summary>
    ''' Starts with no connection or cursors and with the key strings empty. The empty strings mean
    ''' queries built before the setters run compare against '' instead of failing on concatenation.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDNvl = Nothing
        mvarDLog = Nothing
        mvarDPes = Nothing
        mvarCodGrupo = ""

        mvarCodEmpresa = ""
        mvarCodTabOrig = ""
        mvarCodTabDest = ""
        mvarNomeTbDest = ""
        mvarCodTabAtual = ""
        mvarCodSindicato = ""

        mpffCodCargo = ""
        mpffCodClasse = ""
        mpffCodSindicato = ""

        mmteCodEmpresa = ""
        mvarPCodGrupo = ""

        mnvsCodTabela = ""
        mnvsCodGrupo = ""
        mnvsCodClasse = ""

        mCodSindicato = ""

        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Runs the recordset cleanup once and suppresses finalization, since no finalizer is needed
    ''' afterwards.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' Calls the cleanup whatever the value of disposing is.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
