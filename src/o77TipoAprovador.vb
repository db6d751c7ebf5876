' Reads and maintains approver rows in the CES_TIPO_APROVADOR table through an ADO connection
' supplied by the caller, keyed by company, branch number and lotação code, with up to three
' approver levels per key. The connection goes in through BD, and TipoBanco must be set to
' something other than -1 first. VerificaAprovador, CarregaAprovador, fCarregaTiposAprovador,
' MontaSet and BuscaChave show a message and stop while TipoBanco is still -1. MontaSet and
' LeProximo walk one shared recordset and copy each row into the working fields through
' sMoveDados. Salva depends on flags that BuscaChave sets, so BuscaChave must run first for the
' same key. Results come back through Retorno, where 0 means done, 1 means no row and 2 means
' error.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary.VB6Methods

Friend Class o77TipoAprovador
    Implements IDisposable

    ''' <summary>
    ''' Set by the last successful BuscaChave and read by Salva to choose between the insert path
    ''' and the rewrite path.
    ''' </summary>
    Private mvarChaveExiste As Boolean = False 'local copy
    ''' <summary>
    ''' Becomes True only when BuscaChave finishes its query, and a failing BuscaChave sets it back
    ''' to False. Salva refuses to run while it is False.
    ''' </summary>
    Private mvarBuscaChave As Boolean = False 'local copy
    Private mvarCn As ADODB.Connection = Nothing 'local copy
    ''' <summary>
    ''' This recordset is shared by MontaSet, VerificaAprovador, CarregaAprovador,
    ''' fCarregaTiposAprovador and LeProximo. Calling any of the first four replaces the cursor that
    ''' LeProximo advances.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing 'local copy
    ''' <summary>
    ''' Status of the last operation. 0 means success and 1 means no row or end of set. 2 means
    ''' error or missing setup, and Salva also uses 15 and 45. It is not cleared when a method
    ''' starts, so a method that exits early leaves the previous value.
    ''' </summary>
    Private mvarRetorno As Short 'local copy

    ''' <summary>
    ''' When True, MontaSet loads every row for the company, ordered by branch and lotação. When
    ''' False, it loads only the row for the current NroFilial and CodLotacao.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short 'local copy
    ''' <summary>
    ''' -1 means "not informed". No other value is checked anywhere in this class.
    ''' </summary>
    Private mvarTipoBanco As Short = -1

    ' Propriedades de Trabalho...
    Private mCodEmpresa As String = ""
    Private mNroFilial As Short
    Private mCodLotacao As String = ""

    ''' <summary>
    ''' The three codes hold the users for levels 1, 2 and 3. Salva writes each one with
    ''' TipoAprovador 1, 2 or 3, and sMoveDados fills only the one that matches the level of the
    ''' current row.
    ''' </summary>
    Private mCodUsuario1 As String = ""
    Private mCodUsuario2 As String = ""
    Private mCodUsuario3 As String = ""
    Private mTipoAprovador As Short
    ''' <summary>
    ''' Filled only by sMoveDados from the lotDenominacao column of the LOTACAO join.
    ''' </summary>
    Private mlotLDenominacao As String = ""

    ' Descrição da Lotação
    Public ReadOnly Property LDenominacao() As String
        Get
            LDenominacao = mlotLDenominacao
        End Get
    End Property


    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal Value As Short)
            mNroFilial = Value
        End Set
    End Property
    Public Property TipoAprovador() As Short
        Get
            TipoAprovador = mTipoAprovador
        End Get
        Set(ByVal Value As Short)
            mTipoAprovador = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mCodLotacao
        End Get
        Set(ByVal Value As String)
            mCodLotacao = Value
        End Set
    End Property

    Public Property CodUsuario1() As String
        Get
            CodUsuario1 = mCodUsuario1
        End Get
        Set(ByVal Value As String)
            mCodUsuario1 = Value
        End Set
    End Property

    Public Property CodUsuario2() As String
        Get
            CodUsuario2 = mCodUsuario2
        End Get
        Set(ByVal Value As String)
            mCodUsuario2 = Value
        End Set
    End Property
    Public Property CodUsuario3() As String
        Get
            CodUsuario3 = mCodUsuario3
        End Get
        Set(ByVal Value As String)
            mCodUsuario3 = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a connection also turns on full-set mode. To load a single key with MontaSet, set
    ''' TotalSet to False after setting BD.
    ''' </summary>
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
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

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal. For example,
    ''' d'agua becomes d''agua.
    ''' </summary>
    Private Function fSqlTexto(ByVal pTexto As String) As String
        fSqlTexto = Replace(pTexto, "'", "''")
    End Function

    ''' <summary>
    ''' Finds the approver rows of the logged-in user (CR77LibLogin.HSIS.UsrNome) and copies only
    ''' the first row into the working fields. In ascending order that is the lowest level, and in
    ''' descending order the highest.
    ''' </summary>
    Public Sub VerificaAprovador(ByVal pTipoAprov As Short, ByVal pOrdASC As Boolean)
        'Verificar se o usuário logado pode aprovar Pedidos.


        Dim mSql As String = ""

        ' Se o Tipo do Banco de Dados não foi informado então sai fora...
        If mvarTipoBanco = -1 Then
            ' This exit happens before the error handler is armed, so Retorno keeps its previous
            ' value.
            MsgBox6("o77TipoAprovador:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            Exit Sub
        End If

        On Error GoTo TrataErro

        mSql = "SELECT * FROM CES_TIPO_APROVADOR"
        mSql = mSql & " WHERE "
        mSql = mSql & " CodUsuario ='" & fSqlTexto(CR77LibLogin.HSIS.UsrNome) & "'"

        ' A pTipoAprov of zero or less adds no level filter, so every level of the user is
        ' returned.
        If pTipoAprov > 0 Then
            mSql = mSql & " AND TipoAprovador = " & pTipoAprov
        End If

        If pOrdASC Then
            mSql = mSql & " ORDER BY TipoAprovador ASC "
        Else
            mSql = mSql & " ORDER BY TipoAprovador DESC "
        End If

        ' The previous recordset is closed before the shared field is replaced, so no earlier
        ' cursor stays open.
        If Not (mvarDset Is Nothing) Then
            mvarDset.Close()
            mvarDset = Nothing
        End If
        mvarDset = mvarCn.Execute(mSql, , 0)
        ' When no row is found, the working fields keep their old values and Retorno is left
        ' unchanged.
        If (mvarDset.EOF) Then Exit Sub
        ' Prefixing "0" turns a DBNull into "0" and the value 2 into "02". With Option Strict Off,
        ' both convert back to Short, giving 0 and 2.
        mTipoAprovador = (0 & mvarDset.Fields("TipoAprovador").Value)
        mNroFilial = (0 & mvarDset.Fields("NroFilial").Value)
        ' Concatenating with "" turns a DBNull into an empty string.
        mCodEmpresa = ("" & mvarDset.Fields("CodEmpresa").Value)
        mCodLotacao = ("" & mvarDset.Fields("CodLotacao").Value)

        Exit Sub
TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: VerificaAprovador")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Runs the same query as VerificaAprovador. Instead of keeping one row, it builds a new
    ''' o77TipoAprovador for each row with company, branch, lotação and level. Those objects get no
    ''' connection or TipoBanco of their own.
    ''' </summary>
    Public Function CarregaAprovador(ByVal pTipoAprov As Short, ByVal pOrdASC As Boolean) As Collection
        ': Objetivo.. carregar collection a partir de query

        On Error GoTo TrataErro

        Dim mSql As String = ""
        Dim oTipo As o77TipoAprovador
        Dim vColAprov As New Collection

        ' Se o Tipo do Banco de Dados não foi informado então sai fora...
        If mvarTipoBanco = -1 Then
            MsgBox6("o77TipoAprovador:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: CarregaAprovador")
            ' Exiting here leaves the result unassigned, so the caller receives Nothing rather
            ' than an empty collection.
            Exit Function
        End If

        mSql = "SELECT * FROM CES_TIPO_APROVADOR"
        mSql = mSql & " WHERE "
        mSql = mSql & " CodUsuario ='" & fSqlTexto(CR77LibLogin.HSIS.UsrNome) & "'"

        If pTipoAprov > 0 Then
            mSql = mSql & " AND TipoAprovador = " & pTipoAprov
        End If

        If pOrdASC Then
            mSql = mSql & " ORDER BY TipoAprovador ASC "
        Else
            mSql = mSql & " ORDER BY TipoAprovador DESC "
        End If

        If Not (mvarDset Is Nothing) Then
            mvarDset.Close()
            mvarDset = Nothing
        End If
        mvarDset = mvarCn.Execute(mSql, , 0)

        Do While Not mvarDset.EOF

            oTipo = New o77TipoAprovador
            oTipo.CodEmpresa = "" & mvarDset.Fields("CodEmpresa").Value
            oTipo.NroFilial = (0 & mvarDset.Fields("NroFilial").Value)
            oTipo.CodLotacao = ("" & mvarDset.Fields("CodLotacao").Value)
            oTipo.TipoAprovador = (0 & mvarDset.Fields("TipoAprovador").Value)
            vColAprov.Add(oTipo)

            mvarDset.MoveNext()
        Loop
' Reached after the loop ends and also through Resume after an error. In both cases the caller
' gets the rows collected so far.
ErrorHandler:
        CarregaAprovador = vColAprov
        Exit Function

TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: CarregaAprovador")
        mvarRetorno = 2
        Resume ErrorHandler

    End Function

    ''' <summary>
    ''' Returns the distinct approver levels of the logged-in user as Short values in ascending
    ''' order. As a side effect, TipoAprovador is left at the last level read, which is the highest.
    ''' </summary>
    Public Function fCarregaTiposAprovador() As Collection
        '(POG) : objetivo > carregar collection a partir de uma query

        Dim mSql As String = ""

        Dim vColTiposAprov As New Collection

        ' Se o Tipo do Banco de Dados não foi informado então sai fora...
        If mvarTipoBanco = -1 Then
            MsgBox6("o77TipoAprovador:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: fCarregaTiposAprovador")
            ' As in CarregaAprovador, this path returns Nothing.
            Exit Function
        End If

        On Error GoTo TrataErro

        'Carrega os tipos de aprovadores do usuário ativo.
        mSql = "SELECT Distinct(TipoAprovador) "
        mSql = mSql & " FROM CES_TIPO_APROVADOR"
        mSql = mSql & " WHERE "
        mSql = mSql & " CodUsuario ='" & fSqlTexto(CR77LibLogin.HSIS.UsrNome) & "'"

        mSql = mSql & " ORDER BY TipoAprovador ASC "

        mvarDset = mvarCn.Execute(mSql, , 0)

        Do While Not mvarDset.EOF
            mTipoAprovador = (0 & mvarDset.Fields("TipoAprovador").Value)
            vColTiposAprov.Add(mTipoAprovador)
            mvarDset.MoveNext()
        Loop

ErrorHandler:
        fCarregaTiposAprovador = vColTiposAprov
        Exit Function


TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: fCarregaTiposAprovador")
        mvarRetorno = 2
        Resume ErrorHandler


    End Function

    ''' <summary>
    ''' Works in two queries. The first finds dcrCodEmpLotac, the company code whose LOTACAO rows
    ''' apply to CodEmpresa. The second joins the approver rows of CodEmpresa to the lotações of
    ''' that company. The first row found is then copied into the working fields.
    ''' </summary>
    Public Sub MontaSet()
        Dim mSql As String = ""
        Dim mCodEmpLotac As String = ""

        ' Se o Banco de Dados não foi informado então sai fora...
        If mvarCn Is Nothing Then
            ' Unlike the other query methods, MontaSet checks the connection and sets Retorno to 2
            ' before leaving.
            MsgBox6("o77TipoAprovador:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Se o Tipo do Banco de Dados não foi informado então sai fora...
        If mvarTipoBanco = -1 Then
            MsgBox6("o77TipoAprovador:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo TrataErro

        If Not (mvarDset Is Nothing) Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        mSql = "SELECT dcrCodEmpLotac FROM LOTACAO,EMPRESA_DESCRITOR "
        mSql = mSql & " WHERE lotCodEmpresa=dcrCodEmpLotac"
        mSql = mSql & " AND dcrCodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"

        mvarDset = mvarCn.Execute(mSql, , 0)
        ' Only the first row is read. If no descriptor row matches, reading a field at EOF raises
        ' an ADO error, and the method ends in the handler with Retorno 2.
        mCodEmpLotac = mvarDset.Fields("dcrCodEmpLotac").Value
        mvarDset.Close()
        mvarDset = Nothing

        mSql = "SELECT * FROM CES_TIPO_APROVADOR,LOTACAO"
        mSql = mSql & " WHERE "
        mSql = mSql & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND CodLotacao = lotCodLotacao"
        mSql = mSql & " AND lotCodEmpresa = '" & fSqlTexto(mCodEmpLotac) & "'"

        ' Single-key mode filters by the current branch and lotação and adds no ordering. Full-set
        ' mode drops those filters and sorts, so LeProximo visits rows grouped by branch, then
        ' lotação.
        If Not mvarTotalSet Then
            mSql = mSql & " AND NroFilial = " & mNroFilial
            mSql = mSql & " AND CodLotacao ='" & fSqlTexto(mCodLotacao) & "'"
        Else
            mSql = mSql & " ORDER BY NroFilial, CodLotacao ASC"
        End If

        mvarDset = mvarCn.Execute(mSql, , 0)
        ' An empty result gives Retorno 1, and the working fields keep their previous values.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        sMoveDados()

        Exit Sub

TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Tests whether any row exists for CodEmpresa, NroFilial and CodLotacao. It uses a local
    ''' recordset so the shared cursor stays where it is, and it records the result for Salva.
    ''' </summary>
    Public Function BuscaChave() As Boolean
        Dim mSql As String = ""
        Dim mRs As ADODB.Recordset

        ' Se o Tipo do Banco de Dados não foi informado então sai fora...
        If mvarTipoBanco = -1 Then
            MsgBox6("o77TipoAprovador:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            ' Returns False without touching mvarBuscaChave, so a result from an earlier search
            ' still lets Salva run.
            Exit Function
        End If

        On Error GoTo TrataErro

        mSql = "SELECT * FROM CES_TIPO_APROVADOR"
        mSql = mSql & " WHERE "

        mSql = mSql & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND NroFilial = " & mNroFilial
        mSql = mSql & " AND CodLotacao ='" & fSqlTexto(mCodLotacao) & "'"

        mRs = mvarCn.Execute(mSql, , 0)
        If mRs.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If

        mvarBuscaChave = True


' Reached both after a normal search and through Resume after an error, so the local recordset is
' closed in both cases.
ErrorHandler:
        If Not (mRs Is Nothing) Then mRs.Close()
        mRs = Nothing

        Exit Function

TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaChave")
        mvarBuscaChave = False
        BuscaChave = False
        Resume ErrorHandler
    End Function

    ''' <summary>
    ''' pModo 1 means insert, and any other value means change. A key that does not exist with pModo
    ''' 0 sets Retorno 45 and writes nothing. An existing key with pModo 1 sets Retorno 15 and
    ''' writes nothing. A new key with pModo 1, or an existing key with pModo 0, rewrites the key.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        Dim mSql As String = ""

        If Not mvarBuscaChave Then
            MsgBox6("o77TipoAprovador:Método BuscaChave não executado!", MsgBoxStyle.Critical, "Método: Salva")
            mvarRetorno = 2
            Exit Sub
        End If
        On Error GoTo TrataErro

        Dim vModo As Short ' 0 = Update, 1 = Insert

        If Not mvarChaveExiste Then ' Inclusao
            If pModo <> 1 Then
                mvarRetorno = 45
                Exit Sub
            End If
            vModo = 1
        Else ' Alteracao
            If pModo <> 1 Then
                vModo = 0
            Else
                mvarRetorno = 15
                GoTo TrataReg
            End If
        End If

        ' Both modes rewrite the key the same way. All rows of the key are deleted, then three
        ' rows are inserted for levels 1, 2 and 3. If an insert fails, Retorno becomes 2 and the
        ' statements already executed are not undone by this method.
        If vModo = 1 Or vModo = 0 Then

            mSql = "DELETE FROM CES_TIPO_APROVADOR"
            mSql = mSql & " WHERE "
            mSql = mSql & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
            mSql = mSql & " AND NroFilial = " & mNroFilial
            mSql = mSql & " AND CodLotacao ='" & fSqlTexto(mCodLotacao) & "'"
            mvarCn.Execute(mSql)

            mSql = "INSERT INTO CES_TIPO_APROVADOR("
            mSql = mSql & "CodUsuario,"
            mSql = mSql & "CodEmpresa,"
            mSql = mSql & "NroFilial,"
            mSql = mSql & "CodLotacao,"
            mSql = mSql & "TipoAprovador)"
            mSql = mSql & " VALUES ("
            mSql = mSql & "'" & fSqlTexto(mCodUsuario1) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
            mSql = mSql & mNroFilial & ","
            mSql = mSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mCodLotacao) & "',"
            ' The level is fixed by position: this first insert always carries CodUsuario1 as
            ' level 1.
            mSql = mSql & 1
            mSql = mSql & ")"
            mvarCn.Execute(mSql)


            mSql = "INSERT INTO CES_TIPO_APROVADOR("
            mSql = mSql & "CodUsuario,"
            mSql = mSql & "CodEmpresa,"
            mSql = mSql & "NroFilial,"
            mSql = mSql & "CodLotacao,"
            mSql = mSql & "TipoAprovador)"
            mSql = mSql & " VALUES ("
            mSql = mSql & "'" & fSqlTexto(mCodUsuario2) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
            mSql = mSql & mNroFilial & ","
            mSql = mSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mCodLotacao) & "',"
            mSql = mSql & 2
            mSql = mSql & ")"
            mvarCn.Execute(mSql)


            mSql = "INSERT INTO CES_TIPO_APROVADOR("
            mSql = mSql & "CodUsuario,"
            mSql = mSql & "CodEmpresa,"
            mSql = mSql & "NroFilial,"
            mSql = mSql & "CodLotacao,"
            mSql = mSql & "TipoAprovador)"
            mSql = mSql & " VALUES ("
            mSql = mSql & "'" & fSqlTexto(mCodUsuario3) & "',"
            mSql = mSql & "'" & fSqlTexto(mCodEmpresa) & "',"
            mSql = mSql & mNroFilial & ","
            mSql = mSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mCodLotacao) & "',"
            mSql = mSql & 3
            mSql = mSql & ")"
            mvarCn.Execute(mSql)

        End If
        ' Only reached when all four statements ran without error.
        mvarRetorno = 0

TrataReg:
        Exit Sub

TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        Resume TrataReg
    End Sub

    ''' <summary>
    ''' Copies the current row of the shared recordset into the working fields, turning DBNull into
    ''' "" or 0. For example, a row with TipoAprovador 2 sets only CodUsuario2, and CodUsuario1 and
    ''' CodUsuario3 keep whatever they held.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo TrataErro

        ' Without a recordset it reports Retorno 1 and changes no field.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            If mvarDset.EOF Then
                mvarRetorno = 1
                Exit Sub
            End If
            If IsDBNull(mvarDset.Fields("CodEmpresa").Value) Then
                mCodEmpresa = ""
            Else
                mCodEmpresa = mvarDset.Fields("CodEmpresa").Value
            End If
            If IsDBNull(mvarDset.Fields("NroFilial").Value) Then
                mNroFilial = 0
            Else
                mNroFilial = mvarDset.Fields("NroFilial").Value
            End If
            If IsDBNull(mvarDset.Fields("CodLotacao").Value) Then
                mCodLotacao = ""
            Else
                mCodLotacao = mvarDset.Fields("CodLotacao").Value
            End If

            If mvarDset.Fields("TipoAprovador").Value = 1 Then
                If IsDBNull(mvarDset.Fields("CodUsuario").Value) Then
                    mCodUsuario1 = ""
                Else
                    mCodUsuario1 = mvarDset.Fields("CodUsuario").Value
                End If
            End If

            If mvarDset.Fields("TipoAprovador").Value = 2 Then
                If IsDBNull(mvarDset.Fields("CodUsuario").Value) Then
                    mCodUsuario2 = ""
                Else
                    mCodUsuario2 = mvarDset.Fields("CodUsuario").Value
                End If
            End If

            If mvarDset.Fields("TipoAprovador").Value = 3 Then
                If IsDBNull(mvarDset.Fields("CodUsuario").Value) Then
                    mCodUsuario3 = ""
                Else
                    mCodUsuario3 = mvarDset.Fields("CodUsuario").Value
                End If
            End If

            ' The lotDenominacao column exists only when LOTACAO is part of the query, as in
            ' MontaSet. A recordset without it raises an error that ends with Retorno 2.
            If IsDBNull(mvarDset.Fields("lotDenominacao").Value) Then
                mlotLDenominacao = ""
            Else
                mlotLDenominacao = mvarDset.Fields("lotDenominacao").Value
            End If
            mvarRetorno = 0
        End If

        Exit Sub

TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Deletes every level row of the current key. It checks neither the connection nor TipoBanco,
    ''' and it sets Retorno 0 even when no row matched.
    ''' </summary>
    Public Sub Exclui()
        Dim mSql As String = ""

        On Error GoTo TrataErro

        mSql = "DELETE FROM CES_TIPO_APROVADOR"
        mSql = mSql & " WHERE "
        mSql = mSql & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
        mSql = mSql & " AND NroFilial = " & mNroFilial
        mSql = mSql & " AND CodLotacao ='" & fSqlTexto(mCodLotacao) & "'"


        mvarCn.Execute(mSql)
        mvarRetorno = 0

        Exit Sub
TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Advances the shared cursor opened by the last query method and loads the new row. At the end
    ''' of the set, Retorno becomes 1.
    ''' </summary>
    Public Sub LeProximo()

        ' Errors in this method are skipped rather than reported. sMoveDados still reports its own
        ' errors through Retorno 2.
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
    ''' Closes the shared recordset and ignores errors, for example when it is already closed. The
    ''' connection set through BD is left open for its owner.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not (mvarDset Is Nothing) Then mvarDset.Close()
        mvarDset = Nothing
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub
#Region "IDisposable Support"
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The disposing flag is ignored, so the recordset cleanup runs on every call.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
#End Region
End Class
