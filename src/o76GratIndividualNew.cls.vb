' Loads, inserts, updates and deletes a person's gratificação rows in GRATIF_PESSOA through an ADO
' connection given in BD, building each SQL statement as text from the key properties. MontaSet
' joins GRATIF_PESSOA with GRATIF_VALOR, keeps the result in mvarDset and copies the first row
' into the fields through sMoveDados. LeProximo then advances that same recordset one row at a
' time. Salva and Exclui find a row by person, table, vigência date and gratificação code. Retorno
' reports the outcome of each public call: 0 for success, 1 when no row is available, and 2 after
' an error has been passed to oErr.CR_ExibeErros.
Option Strict Off
Option Explicit On


'^'objeto:o76GratIndividualNew'^'
'^'versao:1'^'
'^'nome:PelmeRa.o76GratIndividualNew'^'
'^'tag:'^'
'^'menu:'^'
'^'principal:0'^'
'^'criacao:24/11/1999'^'
'^'ambiente:GP'^'
'^'tipo:0'^'

Friend Class o76GratIndividualNew
    Implements System.IDisposable
    '--- Variaveis de Instancia Locais
    Private mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' This recordset is opened by MontaSet and walked by LeProximo. It is closed and released
    ''' before each new query and again when the object is disposed.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' This holds the outcome of the last operation: 0 means success, 1 means no row or end of
    ''' data, and 2 means an error was shown or the input was invalid.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' When this is True, MontaSet filters only by person and company and returns every
    ''' gratificação of that person. When it is False, MontaSet also filters by table, vigência and
    ''' gratificação code. It starts as False, but setting BD turns it on.
    ''' </summary>
    Private mvarTotalSet As Boolean
    ''' <summary>
    ''' This is passed to every oLib date-formatting call, so date literals in the SQL match the
    ''' kind of database in use.
    ''' </summary>
    Private mvarTipoBanco As Short


    '--- Variaveis Publicas
    Private mgpsCodPessoa As Integer
    Private mgpsCodTabela As String = ""
    ''' <summary>
    ''' This holds the date value the caller set. After sMoveDados reads a null gpsDataVigencia, it
    ''' holds the empty string instead.
    ''' </summary>
    Private mgpsDataVigencia As Object
    Private mgpsCodGratificacao As String = ""
    Private mgpsCodRubrica As Short
    Private mgvlCodEmpresa As String = "" 'Versão 6
    ''' <summary>
    ''' This is filled only from gvlValorGratificacao on the joined GRATIF_VALOR row, so it is
    ''' read-only and has no meaning before MontaSet finds a row.
    ''' </summary>
    Private mgvlValorGratif As Double
    Private mvarDenominacao As String = ""
    Private mgpsAtoDesignacao As String = ""
    Private mgpsAtoDispensa As String = ""
    Private mgpsAtoIncorporacao As String = ""
    Private mgpsIncorporaFuncao As Short
    ''' <summary>
    ''' This field, like the two dates after it, is an Object because sMoveDados stores an empty
    ''' string here when the column is null.
    ''' </summary>
    Private mgpsDataIniFuncConf As Object
    Private mgpsDataFimFuncConf As Object
    Private mgpsDataIncorporacao As Object
    Private mgpsValorIncorporacao As Double

    '--- Public Property Declarations
    '^'secao:propriedades'^'
    Public Property CodPessoa() As Integer
        '^'descricao:Código da Pessoa'^'
        Get
            CodPessoa = mgpsCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mgpsCodPessoa = Value
        End Set
    End Property

    Public Property CodEmpresa() As String
        '^'descricao:Código da empresa da gratificação'^'
        Get
            CodEmpresa = mgvlCodEmpresa
        End Get
        Set(ByVal Value As String)
            mgvlCodEmpresa = Value
        End Set
    End Property

    Public Property CodTabela() As String
        '^'descricao:Codigo da Tabela'^'
        Get
            CodTabela = mgpsCodTabela
        End Get
        Set(ByVal Value As String)
            mgpsCodTabela = Value
        End Set
    End Property

    Public Property DataVigencia() As Object
        '^'descricao:Data da Vigencia'^'
        Get
            DataVigencia = mgpsDataVigencia
        End Get
        Set(ByVal Value As Object)
            mgpsDataVigencia = Value
        End Set
    End Property

    Public Property CodGratificacao() As String
        '^'descricao:Código da gratificação'^'
        Get
            CodGratificacao = mgpsCodGratificacao
        End Get
        Set(ByVal Value As String)
            mgpsCodGratificacao = Value
        End Set
    End Property

    Public Property CodRubrica() As Short
        '^'descricao:NumeroRubrica'^'
        Get
            CodRubrica = mgpsCodRubrica
        End Get
        Set(ByVal Value As Short)
            mgpsCodRubrica = Value
        End Set
    End Property

    ''' <summary>
    ''' This is set only by sMoveDados. Salva never writes it.
    ''' </summary>
    Public ReadOnly Property Valor() As Double
        '^'descricao:Valor da Gratif de Tabela'^'
        Get
            Valor = mgvlValorGratif
        End Get
    End Property

    ''' <summary>
    ''' This comes from gvlDenominacao in the GRATIF_VALOR join. It is never saved by this class.
    ''' </summary>
    Public ReadOnly Property Denominacao() As String
        '^'descricao:Denominação da Gratificação'^'
        Get
            Denominacao = mvarDenominacao
        End Get
    End Property

    Public Property BD() As ADODB.Connection
        '^'descricao:Conexão com o banco de dados'^'
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            ' Assigning a connection also sets the TotalSet flag. A caller who wants the
            ' single-key query in MontaSet must set TotalSet to False after setting BD, not
            ' before.
            mvarCn = Value
            mvarTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        '^'descricao:Código do retorno'^'
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' This is write-only. The flag can also be switched on by assigning BD.
    ''' </summary>
    Public WriteOnly Property TotalSet() As Boolean
        '^'descricao:Indica que foi utilizado campos chaves ou apenas uma chave para o MontaSet'^'
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        '^'descricao:Tipo do Banco de dados. 0 = Access, 1 = Sql Server'^'
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    Public Property AtoDesignacao() As String
        '^'descricao:Ato de designação'^'
        Get
            AtoDesignacao = mgpsAtoDesignacao
        End Get
        Set(ByVal Value As String)
            mgpsAtoDesignacao = Value
        End Set
    End Property

    Public Property AtoDispensa() As String
        '^'descricao:Ato de dispensa'^'
        Get
            AtoDispensa = mgpsAtoDispensa
        End Get
        Set(ByVal Value As String)
            mgpsAtoDispensa = Value
        End Set
    End Property


    Public Property AtoIncorporacao() As String
        '^'descricao:Ato da incorporação'^'
        Get
            AtoIncorporacao = mgpsAtoIncorporacao
        End Get
        Set(ByVal Value As String)
            mgpsAtoIncorporacao = Value
        End Set
    End Property

    Public Property DataInicio() As Object
        '^'descricao:Data da inicio da conf'^'
        Get
            DataInicio = mgpsDataIniFuncConf
        End Get
        Set(ByVal Value As Object)
            mgpsDataIniFuncConf = Value
        End Set
    End Property

    Public Property DataFim() As Object
        '^'descricao:Data da fim da conf'^'
        Get
            DataFim = mgpsDataFimFuncConf
        End Get
        Set(ByVal Value As Object)
            mgpsDataFimFuncConf = Value
        End Set
    End Property

    Public Property DataIncorporacao() As Object
        '^'descricao:Data da incorporacao'^'
        Get
            DataIncorporacao = mgpsDataIncorporacao
        End Get
        Set(ByVal Value As Object)
            mgpsDataIncorporacao = Value
        End Set
    End Property

    Public Property IncorporaFuncao() As Short
        '^'descricao:Incorpora a função'^'
        Get
            IncorporaFuncao = mgpsIncorporaFuncao
        End Get
        Set(ByVal Value As Short)
            mgpsIncorporaFuncao = Value
        End Set
    End Property

    Public Property ValorIncorporacao() As Double
        '^'descricao:Valor da incorporacao'^'
        Get
            ValorIncorporacao = mgpsValorIncorporacao
        End Get
        Set(ByVal Value As Double)
            mgpsValorIncorporacao = Value
        End Set
    End Property

    Private Function fTrataAspas(ByVal pTexto As String) As String
        ' Each single quote is doubled so the text can sit inside a quoted SQL literal. For
        ' example, a'b becomes a''b.
        fTrataAspas = Replace(pTexto, "'", "''")
    End Function

    Public Sub MontaSet()
        '^'descricao:Monta um Recordset baseado nas propriedades instanciadas'^'
        Dim vSQL As String 'Comando SQL
        On Error GoTo Trata_Erro

        vSQL = ""
        '---Verifica se a conexao está aberta
        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Any previous result set is closed first so that LeProximo never walks stale rows.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        ' The three join conditions pair each GRATIF_PESSOA row with the GRATIF_VALOR row of the
        ' same table, vigência and gratificação. That row supplies Valor and Denominacao.
        vSQL = "SELECT * FROM GRATIF_PESSOA, GRATIF_VALOR "
        vSQL = vSQL & " WHERE gpsCodTabela=gvlCodTabela"
        vSQL = vSQL & " AND gpsDataVigencia=gvlDataVigencia"
        vSQL = vSQL & " AND gpsCodGratificacao=gvlCodGratificacao"
        vSQL = vSQL & " AND gpsCodPessoa=" & mgpsCodPessoa
        ' The company filter is applied in both modes, so CodEmpresa must always be set before
        ' calling this method.
        vSQL = vSQL & " AND gvlCodEmpresa='" + fTrataAspas(mgvlCodEmpresa) + "'" 'Versão 6
        '---Se for utilizado o totalset
        If Not mvarTotalSet Then
            vSQL = vSQL & " AND gpsCodTabela='" & fTrataAspas(mgpsCodTabela) & "'"
            vSQL = vSQL & " AND gpsDataVigencia=" & oLib.CR_fFormatData(mgpsDataVigencia, mvarTipoBanco)
            vSQL = vSQL & " AND gpsCodGratificacao='" & fTrataAspas(mgpsCodGratificacao) & "'"
        Else
            vSQL = vSQL & " ORDER BY gpsCodTabela, gpsCodGratificacao"
        End If

        ' The recordset is kept in mvarDset, so later LeProximo calls continue from its first row.
        mvarDset = mvarCn.Execute(vSQL, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            ' On success the first row is copied into the properties, and sMoveDados sets Retorno
            ' to 0, or to 2 if reading fails.
            sMoveDados()
        End If

        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' When pModo is 1 a new row is inserted. Any other value updates an existing row. The key
    ''' properties CodPessoa, CodTabela, DataVigencia and CodGratificacao must already identify the
    ''' row.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        '^'descricao:Grava os dados da gratificação'^'
        Dim vSQL As String 'Comando SQL
        Dim nTipoManut As Short '0-atualizacao,1-inclusao
        On Error GoTo Trata_Erro


        '---Verifica se a chave da gratificação já existe
        vSQL = "SELECT * FROM GRATIF_PESSOA "
        vSQL = vSQL & " WHERE gpsCodPessoa = " & mgpsCodPessoa
        vSQL = vSQL & " AND gpsCodTabela='" & fTrataAspas(mgpsCodTabela) & "'"
        vSQL = vSQL & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgpsDataVigencia, mvarTipoBanco)
        vSQL = vSQL & " AND gpsCodGratificacao='" & fTrataAspas(mgpsCodGratificacao) & "'"

        Dim vRsChave As ADODB.Recordset
        Dim vNaoExiste As Boolean
        vRsChave = mvarCn.Execute(vSQL, , 0)
        ' Only existence matters here, so the EOF state is captured and the probe recordset is
        ' closed before any write.
        vNaoExiste = vRsChave.EOF
        vRsChave.Close()
        ' Each mode requires a matching key state. An insert needs the key to be absent, or error
        ' 15 is shown. An update needs the key to be present, or error 45 is shown. For example,
        ' with pModo set to 1 and a row that already exists, nothing is written and Retorno
        ' becomes 2.
        If (vNaoExiste) Then
            If pModo = 1 Then 'inclusão e não existe registro de outro cadastro c/ a msm chave
                nTipoManut = 1
            Else
                Call oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 1)
                mvarRetorno = 2
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                Call oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 1)
                mvarRetorno = 2
                Exit Sub
            End If
            nTipoManut = 0
        End If

        If nTipoManut = 1 Then
            ' Every GRATIF_PESSOA column this class knows is written. Valor and Denominacao are
            ' not written because they belong to GRATIF_VALOR.
            vSQL = "INSERT INTO GRATIF_PESSOA"
            vSQL = vSQL & "(gpsCodPessoa,gpsCodTabela,gpsDataVigencia,gpsCodGratificacao,"
            vSQL = vSQL & "gpsCodRubrica,"
            vSQL = vSQL & "gpsAtoDesignacao,gpsAtoDispensa,gpsAtoIncorporacao,"
            vSQL = vSQL & "gpsIncorporaFuncao,"
            vSQL = vSQL & "gpsDataIniFuncConf,gpsDataFimFuncConf,gpsDataIncorporacao,"
            vSQL = vSQL & "gpsValorIncorporacao"
            vSQL = vSQL & " ) VALUES ("
            vSQL = vSQL & mgpsCodPessoa & ","
            vSQL = vSQL & "'" & fTrataAspas(mgpsCodTabela) & "',"
            vSQL = vSQL & oLib.CR_FormatDataEdit(mgpsDataVigencia, mvarTipoBanco, "") & ","
            vSQL = vSQL & "'" & fTrataAspas(mgpsCodGratificacao) & "',"
            vSQL = vSQL & mgpsCodRubrica & ","
            vSQL = vSQL & "'" & fTrataAspas(mgpsAtoDesignacao) & "',"
            vSQL = vSQL & "'" & fTrataAspas(mgpsAtoDispensa) & "',"
            vSQL = vSQL & "'" & fTrataAspas(mgpsAtoIncorporacao) & "',"
            vSQL = vSQL & mgpsIncorporaFuncao & ","
            vSQL = vSQL & oLib.CR_FormatDataEdit(mgpsDataIniFuncConf, mvarTipoBanco, "") & ","
            vSQL = vSQL & oLib.CR_FormatDataEdit(mgpsDataFimFuncConf, mvarTipoBanco, "") & ","
            vSQL = vSQL & oLib.CR_FormatDataEdit(mgpsDataIncorporacao, mvarTipoBanco, "") & ","
            vSQL = vSQL & oLib.CR_fFormataValor(mgpsValorIncorporacao) & ")"

        Else
            '--- Comando SQL de atualizacao
            vSQL = "UPDATE GRATIF_PESSOA"
            vSQL = vSQL & " SET gpsCodRubrica=" & mgpsCodRubrica & ","
            vSQL = vSQL & "gpsAtoDesignacao='" & fTrataAspas(mgpsAtoDesignacao) & "',"
            vSQL = vSQL & "gpsAtoDispensa='" & fTrataAspas(mgpsAtoDispensa) & "',"
            vSQL = vSQL & "gpsAtoIncorporacao='" & fTrataAspas(mgpsAtoIncorporacao) & "',"
            vSQL = vSQL & "gpsIncorporaFuncao=" & mgpsIncorporaFuncao & ","
            vSQL = vSQL & "gpsDataIniFuncConf=" & oLib.CR_FormatDataEdit(mgpsDataIniFuncConf, mvarTipoBanco, "") & ","
            vSQL = vSQL & "gpsDataFimFuncConf=" & oLib.CR_FormatDataEdit(mgpsDataFimFuncConf, mvarTipoBanco, "") & ","
            vSQL = vSQL & "gpsDataIncorporacao=" & oLib.CR_FormatDataEdit(mgpsDataIncorporacao, mvarTipoBanco, "") & ","
            vSQL = vSQL & "gpsValorIncorporacao=" & oLib.CR_fFormataValor(mgpsValorIncorporacao)

            '--- Comando SQL de identificacao do registro
            vSQL = vSQL & " WHERE gpsCodPessoa = " & mgpsCodPessoa
            vSQL = vSQL & " AND gpsCodTabela='" & fTrataAspas(mgpsCodTabela) & "'"
            vSQL = vSQL & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgpsDataVigencia, mvarTipoBanco)
            vSQL = vSQL & " AND gpsCodGratificacao='" & fTrataAspas(mgpsCodGratificacao) & "'"
        End If

        ' This runs without returning a recordset. Any database error jumps to Trata_Erro, which
        ' leaves Retorno at 2.
        mvarCn.Execute(vSQL)

        mvarRetorno = 0

Saida:
        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
        mvarRetorno = 2
        ' Resuming at Saida clears the pending error before leaving the method.
        Resume Saida
    End Sub

    ''' <summary>
    ''' This copies the current row of mvarDset into the fields. It is shared by MontaSet and
    ''' LeProximo and sets Retorno to 0 on success.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo Trata_Erro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        'gpsCodPessoa
        If IsDBNull(mvarDset.Fields("gpsCodPessoa").Value) Then mgpsCodPessoa = 0 Else mgpsCodPessoa = mvarDset.Fields("gpsCodPessoa").Value
        'gpsCodTabela
        If IsDBNull(mvarDset.Fields("gpsCodTabela").Value) Then mgpsCodTabela = "" Else mgpsCodTabela = mvarDset.Fields("gpsCodTabela").Value
        'gpsDataVigencia
        If IsDBNull(mvarDset.Fields("gpsDataVigencia").Value) Then mgpsDataVigencia = "" Else mgpsDataVigencia = mvarDset.Fields("gpsDataVigencia").Value
        'gpsCodGratificacao
        If IsDBNull(mvarDset.Fields("gpsCodGratificacao").Value) Then mgpsCodGratificacao = "" Else mgpsCodGratificacao = mvarDset.Fields("gpsCodGratificacao").Value
        'gpsCodRubrica
        If IsDBNull(mvarDset.Fields("gpsCodRubrica").Value) Then mgpsCodRubrica = 0 Else mgpsCodRubrica = mvarDset.Fields("gpsCodRubrica").Value
        'gvlValorGratificacao
        mgvlValorGratif = oLib.CR_fFormataValor(mvarDset.Fields("gvlValorGratificacao").Value)

        ' Concatenating with an empty string forces the field value into a String.
        mvarDenominacao = "" & mvarDset.Fields("gvlDenominacao").Value

        ' The designation and incorporation columns are read only when oModObj reports that
        ' gpsAtoDesignacao exists in the table. Otherwise these fields keep whatever values they
        ' held before.
        If oModObj.CR_f77ExisteColunaTabela("GRATIF_PESSOA", "gpsAtoDesignacao") = True Then
            mgpsAtoDesignacao = "" & mvarDset.Fields("gpsAtoDesignacao").Value
            mgpsAtoDispensa = "" & mvarDset.Fields("gpsAtoDispensa").Value
            mgpsAtoIncorporacao = "" & mvarDset.Fields("gpsAtoIncorporacao").Value
            ' Val turns the column value into a number before it is stored in the Short field.
            If IsDBNull(mvarDset.Fields("gpsIncorporaFuncao").Value) Then mgpsIncorporaFuncao = 0 Else mgpsIncorporaFuncao = Val(mvarDset.Fields("gpsIncorporaFuncao").Value)
            If IsDBNull(mvarDset.Fields("gpsDataIniFuncConf").Value) Then mgpsDataIniFuncConf = "" Else mgpsDataIniFuncConf = CObj(mvarDset.Fields("gpsDataIniFuncConf").Value)
            If IsDBNull(mvarDset.Fields("gpsDataFimFuncConf").Value) Then mgpsDataFimFuncConf = "" Else mgpsDataFimFuncConf = CObj(mvarDset.Fields("gpsDataFimFuncConf").Value)
            If IsDBNull(mvarDset.Fields("gpsDataIncorporacao").Value) Then mgpsDataIncorporacao = "" Else mgpsDataIncorporacao = CObj(mvarDset.Fields("gpsDataIncorporacao").Value)
            mgpsValorIncorporacao = oLib.CR_fFormataValor(mvarDset.Fields("gpsValorIncorporacao").Value)
        End If

        mvarRetorno = 0

        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mvarRetorno = 2
    End Sub

    Public Sub Exclui()
        '^'descricao:Exclui uma gratificação de uma pessoa'^'
        Dim vSQL As String 'Comando SQL
        On Error GoTo Trata_Erro

        ' The delete uses the same four-part key as Salva, so it removes at most the row that key
        ' identifies. Retorno is 0 even when no row matched.
        vSQL = "DELETE FROM GRATIF_PESSOA WHERE"
        vSQL = vSQL & " gpsCodPessoa = " & mgpsCodPessoa
        vSQL = vSQL & " AND gpsCodTabela='" & fTrataAspas(mgpsCodTabela) & "'"
        vSQL = vSQL & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgpsDataVigencia, mvarTipoBanco)
        vSQL = vSQL & " AND gpsCodGratificacao='" & fTrataAspas(mgpsCodGratificacao) & "'"

        mvarCn.Execute(vSQL)

        mvarRetorno = 0

        Exit Sub

Trata_Erro:

        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' This is called after MontaSet to advance to the next row. It returns 1 when no recordset
    ''' exists or the end is reached. Otherwise sMoveDados loads the row and sets Retorno.
    ''' </summary>
    Public Sub LeProximo()
        '^'descricao:Carrega o próximo registro'^'

        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Under On Error Resume Next, a failing MoveNext does not stop the method. Execution falls
        ' through to the EOF check.
        mvarDset.MoveNext()

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        sMoveDados()

    End Sub
    ''' <summary>
    ''' This is called from the constructor and does no work.
    ''' </summary>
    Private Sub Class_Initialize_VB6()
        '^'secao:metodos'^'
        '^'descricao:Inicialização da Classe'^'


    End Sub

    Private Sub Class_Terminate_VB6()
        '^'descricao:Fechamento da Classe'^'

        On Error Resume Next
        ' Errors are ignored here so that closing an already closed recordset cannot stop
        ' disposal.
        If Not mvarDset Is Nothing Then mvarDset.Close()

        '--- Apagar o objecto Recordset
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
    ''' The disposing flag is ignored. Both paths just close the recordset through
    ''' Class_Terminate_VB6.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
