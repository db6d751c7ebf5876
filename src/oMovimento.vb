''' <summary>
''' Holds one row of the MOVIMENTO table in private fields and reads, saves and deletes such rows
''' through an ADO connection supplied in BD, building every SQL command by string concatenation
''' with fSqlTexto doubling quotes. Reading starts with MontaSet, which opens a recordset and loads
''' its first row through sMoveDados; LeProximo then advances it until Retorno becomes 1. Salva
''' checks Referencia and Valor against the rubric's limits, then inserts or updates (optionally
''' accumulating when SomaMovim is set). Exclui, DesfazImportacao and CarregaIdentMov act on groups
''' of rows chosen by the current field values. BD must be set before any call, and LoteSet after
''' BD, because setting BD resets it.
''' </summary>
Friend Class oMovimento
    Implements System.IDisposable
    '################
    '## Propriedades que compõem o registro
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mmovCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mmovCodPessoa = Value
        End Set
    End Property
    Private mmovCodPessoa As Integer
    '
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mmovCodEmpresa
        End Get
        Set(ByVal Value As String)
            mmovCodEmpresa = Value
        End Set
    End Property
    ''' <summary>
    ''' Company code filters the reads and deletes, but Salva's existence check and UPDATE key leave
    ''' it out, so an existing row found there has its movCodEmpresa overwritten with this value.
    ''' </summary>
    Private mmovCodEmpresa As String = ""
    '
    Public Property TipoFolha() As String
        Get
            TipoFolha = mmovTipoFolha
        End Get
        Set(ByVal Value As String)
            mmovTipoFolha = Value
        End Set
    End Property
    Private mmovTipoFolha As String = ""
    '
    Public Property TipoFolhaSecund() As String
        Get
            TipoFolhaSecund = mmovTipoFolhaSecund
        End Get
        Set(ByVal Value As String)
            mmovTipoFolhaSecund = Value
        End Set
    End Property
    Private mmovTipoFolhaSecund As String = ""
    '
    Public Property DataCompetencia() As Integer
        Get
            DataCompetencia = mmovDataCompetencia
        End Get
        Set(ByVal Value As Integer)
            mmovDataCompetencia = Value
        End Set
    End Property
    ''' <summary>
    ''' Concatenated into SQL without quotes, so it must be a plain integer value.
    ''' </summary>
    Private mmovDataCompetencia As Integer
    '
    Public Property DtInicVigencial() As Object
        Get
            DtInicVigencial = mmovDtInicVigencial
        End Get
        Set(ByVal Value As Object)
            mmovDtInicVigencial = Value
        End Set
    End Property
    ''' <summary>
    ''' Held as Object: sMoveDados puts a DateTime here, or "" when the column is NULL; every query
    ''' formats it through CR_FormatData or CR_FormatDataEdit with TipoBanco.
    ''' </summary>
    Private mmovDtInicVigencial As Object
    '
    Public Property DtFimVigencia() As Object
        Get
            DtFimVigencia = mmovDtFimVigencia
        End Get
        Set(ByVal Value As Object)
            mmovDtFimVigencia = Value
        End Set
    End Property
    ''' <summary>
    ''' In Salva a value that is blank after Trim becomes SQL NULL; since sMoveDados stores "" for a
    ''' NULL column, a row read and saved again keeps NULL.
    ''' </summary>
    Private mmovDtFimVigencia As Object
    '
    Public Property CodRubrica() As Short
        Get
            CodRubrica = mmovCodRubrica
        End Get
        Set(ByVal Value As Short)
            mmovCodRubrica = Value
        End Set
    End Property
    Private mmovCodRubrica As Short
    '
    Public Property NroSequencial() As Short
        Get
            NroSequencial = mmovNroSequencial
        End Get
        Set(ByVal Value As Short)
            mmovNroSequencial = Value
        End Set
    End Property
    Private mmovNroSequencial As Short
    '
    Public Property DtLancamento() As Object
        Get
            DtLancamento = mmovDtLancamento
        End Get
        Set(ByVal Value As Object)
            mmovDtLancamento = Value
        End Set
    End Property
    Private mmovDtLancamento As Object
    '
    Public Property CodLotacao() As String
        Get
            CodLotacao = mmovCodLotacao
        End Get
        Set(ByVal Value As String)
            mmovCodLotacao = Value
        End Set
    End Property
    Private mmovCodLotacao As String = ""
    '
    Public WriteOnly Property Classif() As String
        Set(ByVal Value As String)
            mmovClassif = Value
        End Set
    End Property
    ''' <summary>
    ''' Read only by MontaSet: the value "N" drops the ORDER BY, while any other value, including
    ''' the default "", sorts the result.
    ''' </summary>
    Private mmovClassif As String = ""
    '
    Public Property CodCentroCusto() As String
        Get
            CodCentroCusto = mmovCodCentroCusto
        End Get
        Set(ByVal Value As String)
            mmovCodCentroCusto = Value
        End Set
    End Property
    Private mmovCodCentroCusto As String = ""
    '
    Public Property Referencia() As Double
        Get
            Referencia = mmovReferencia
        End Get
        Set(ByVal Value As Double)
            mmovReferencia = Value
        End Set
    End Property
    ''' <summary>
    ''' Checked against the rubric's minimum and maximum in Salva; after an accumulating update it
    ''' holds the summed value rather than the one assigned.
    ''' </summary>
    Private mmovReferencia As Double
    '
    Public Property Valor() As Double
        Get
            Valor = mmovValor
        End Get
        Set(ByVal Value As Double)
            mmovValor = Value
        End Set
    End Property
    Private mmovValor As Double
    '
    Public Property Reserva() As String
        Get
            Reserva = mmovReserva
        End Get
        Set(ByVal Value As String)
            mmovReserva = Value
        End Set
    End Property
    Private mmovReserva As String = ""
    '
    Public Property NroFilial() As Short
        Get
            NroFilial = mmovNroFilial
        End Get
        Set(ByVal Value As Short)
            mmovNroFilial = Value
        End Set
    End Property
    Private mmovNroFilial As Short
    '
    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mmovNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mmovNroMatrExterno = Value
        End Set
    End Property
    Private mmovNroMatrExterno As Integer
    '
    Public Property NroRegistro() As Integer
        Get
            NroRegistro = mmovNroRegistro
        End Get
        Set(ByVal Value As Integer)
            mmovNroRegistro = Value
        End Set
    End Property
    Private mmovNroRegistro As Integer
    '
    Public Property IdentProces() As String
        Get
            IdentProces = mmovIdentProces
        End Get
        Set(ByVal Value As String)
            mmovIdentProces = Value
        End Set
    End Property
    ''' <summary>
    ''' Selects rows in lot mode (MontaSet, Exclui) and in DesfazImportacao, and is written on every
    ''' insert and update.
    ''' </summary>
    Private mmovIdentProces As String = ""
    '
    '###################
    '##Variável que se utiliza caso se queira fazer inserções/atualizações em lote
    Public WriteOnly Property SomaMovim() As Boolean
        Set(ByVal Value As Boolean)
            mvarFlagSoma = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, Salva on an already existing row adds the new Referencia and Valor to the stored
    ''' ones instead of replacing them; inserts are not affected.
    ''' </summary>
    Private mvarFlagSoma As Boolean
    '##
    '###################
    '## Conexão com o Banco de Dados utilizada
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            ' Assigning a connection resets the lot flag, so LoteSet set before BD is lost and
            ' MontaSet and Exclui fall back to filtering by CodPessoa.
            mvarCn = Value
            '##Caso se use conexão padrão,esta não será aberta no método DAbre da classe oLib
            mvarTotalSet = True
            mvarLoteSet = False
        End Set
    End Property
    Private mvarCn As ADODB.Connection = Nothing
    '##
    '###################
    '## Retorno padrão
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    ''' <summary>
    ''' Set to 0 on success, 1 when MontaSet finds no row or LeProximo passes the last one, and 2 on
    ''' an error or a rejected value; CarregaIdentMov never sets it.
    ''' </summary>
    Private mvarRetorno As Short
    '##
    '###################
    '## Número de registros do lote lido
    '## 0 = neutro
    Public ReadOnly Property NroRegistros() As Integer
        Get
            NroRegistros = mvarNroRegs
        End Get
    End Property
    Private mvarNroRegs As Integer
    ''' <summary>
    ''' Recordset opened by MontaSet and kept open between calls so LeProximo can advance it; closed
    ''' by the next MontaSet or by Dispose.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing
    '##
    '#############################
    '## Indica que o MONTASET foi feito pelo grupo
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property
    Private mvarTotalSet As Boolean
    '##
    '#############################
    '## Indica que o MONTASET foi feito por lote (IDENTIFICADOR DO PROCESSO)
    Public WriteOnly Property LoteSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarLoteSet = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, MontaSet and Exclui filter by IdentProces instead of CodPessoa.
    ''' </summary>
    Private mvarLoteSet As Boolean
    '##
    '#############################
    '## Tipo de banco de dados
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to every date formatting call so dates are written in the syntax of the database in
    ''' use.
    ''' </summary>
    Private mvarTipoBanco As Short
    '##
    '###################
    '## Duplica aspas simples de textos colocados nos comandos SQL
    Private Function fSqlTexto(ByVal pTexto As String) As String
        ' Doubles each single quote so the text stays a literal inside a quoted SQL string, e.g.
        ' a'b becomes a''b.
        fSqlTexto = Replace(pTexto, "'", "''")
    End Function
    '##
    '##########################################################################
    '## Carrega combo com identificadores existentes
    Public Sub CarregaIdentMov(ByRef pCb As VBLibrary.VB6ComboBox)
        ' Appends to pCb each distinct process identifier for the company, competence, secondary
        ' payroll type and start date held in the fields; the combo is not cleared first.
        Dim wComando As String
        Dim DsAux As ADODB.Recordset
        On Error GoTo L1
        '##1,montagem do lote de dados a ser utilizado
        wComando = "SELECT DISTINCT movIdentProces FROM MOVIMENTO "
        wComando = wComando & " WHERE movCodEmpresa='" & fSqlTexto(mmovCodEmpresa) & "'"
        wComando = wComando & " AND movDataCompetencia=" & mmovDataCompetencia
        wComando = wComando & " AND movTipoFolhaSecund='" & fSqlTexto(mmovTipoFolhaSecund) & "'"
        wComando = wComando & " AND movDtInicVigencial = " & CR77Lib.oLib.CR_FormatData(mmovDtInicVigencial, mvarTipoBanco)
        DsAux = mvarCn.Execute(wComando, , 0)
        Do While Not DsAux.EOF()
            ' NULL and blank identifiers are skipped so the combo lists only usable values.
            If Not IsDBNull(DsAux("movIdentProces").Value) Then
                If Trim(DsAux("movIdentProces").Value) <> "" Then
                    pCb.AddItem((DsAux("movIdentProces").Value), -1)
                End If
            End If
            DsAux.MoveNext()
        Loop
L0:
        ' Reached both after the loop and through Resume L0; the Nothing test covers an error
        ' raised before Execute returned a recordset.
        If Not DsAux Is Nothing Then DsAux.Close()
        DsAux = Nothing
        Exit Sub
L1:
        ' The error is only reported; Retorno keeps its previous value.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: CarregaIdentMov")
        Resume L0
    End Sub
    '##
    '##########################################################################
    'Desfaz importação verificando segundo identificador
    Public Sub DesfazImportacao()
        ' Deletes every row of one import, identified by IdentProces, within the company,
        ' competence, secondary type and start date, for all persons at once; Retorno ends 0 or 2.
        Dim vSQL As String
        On Error GoTo L0
        vSQL = "DELETE FROM MOVIMENTO "
        vSQL = vSQL & " WHERE movCodEmpresa='" & fSqlTexto(mmovCodEmpresa) & "'"
        vSQL = vSQL & " AND movDataCompetencia=" & mmovDataCompetencia
        vSQL = vSQL & " AND movTipoFolhaSecund='" & fSqlTexto(mmovTipoFolhaSecund) & "'"
        vSQL = vSQL & " AND movDtInicVigencial = " & CR77Lib.oLib.CR_FormatData(mmovDtInicVigencial, mvarTipoBanco)
        vSQL = vSQL & " AND movIdentProces='" & fSqlTexto(mmovIdentProces) & "'"
        mvarCn.Execute(vSQL)
        mvarRetorno = 0
        Exit Sub
L0:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: DesfazImportacao")
        mvarRetorno = 2
    End Sub
    '##
    '##########################################################################
    'Preenchimento de conjunto de objetos variável
    Public Sub MontaSet()
        ' Opens the working recordset for the current filter and loads its first row into the
        ' fields; afterwards call LeProximo while Retorno is 0.
        Dim vSQL As String

        If mvarCn Is Nothing Then '21/03/2002
            ' Without a connection the method stops here with Retorno 2, before any error handler
            ' is active.
            VBLibrary.VB6Methods.MsgBox6("oMovimento:Banco de Dados não informado!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        On Error GoTo L0
        ' Closing the previous recordset keeps only one cursor open and makes a repeated call
        ' start again from the first row.
        If Not (mvarDset) Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        'não contar quantidade de registros pois aumenta a demora.
        'CNT-017-XX- identificador do processo não é mais obrigatório.
        mvarNroRegs = 1
        If mvarNroRegs = 0 Then
            mvarRetorno = 1
            Exit Sub
        End If

        vSQL = "SELECT * FROM MOVIMENTO "
        vSQL = vSQL & " WHERE movCodEmpresa='" & fSqlTexto(mmovCodEmpresa) & "'"
        ' Person mode reads one person's entries; lot mode reads every entry of one process
        ' identifier.
        If Not mvarLoteSet Then
            vSQL = vSQL & " AND movCodPessoa=" & mmovCodPessoa
        Else
            vSQL = vSQL & " AND movIdentProces='" & fSqlTexto(mmovIdentProces) & "'"
        End If
        vSQL = vSQL & " AND movDataCompetencia=" & mmovDataCompetencia
        vSQL = vSQL & " AND movTipoFolhaSecund='" & fSqlTexto(mmovTipoFolhaSecund) & "'"
        vSQL = vSQL & " AND movDtInicVigencial = " & CR77Lib.oLib.CR_FormatData(mmovDtInicVigencial, mvarTipoBanco)
        '##LTM,tratamento para necessidade de ordenação/colocação dos negativos primeiro quando listando retornos das folhas
        If mmovClassif <> "N" Then
            vSQL = vSQL & " ORDER BY movCodRubrica ASC, movDtLancamento DESC"
        End If
        '##
        mvarDset = mvarCn.Execute(vSQL, , 0)
        ' The empty recordset stays assigned at EOF, so a later LeProximo also ends with Retorno
        ' 1.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' sMoveDados sets Retorno to 0 once the first row is copied.
        Call sMoveDados()
        Exit Sub
L0:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub
    '##
    '###################
    'Insert,Update
    Public Sub Salva()
        ' Saves the current fields: reads the rubric limits, looks for a row with the same key,
        ' then inserts or updates it; Retorno ends 0 when saved and 2 on a missing rubric, a value
        ' out of range or an error.
        Dim vSQL As String
        Dim vDs As ADODB.Recordset
        Dim mvarREFMIN As Double
        Dim mvarREFMAX As Double
        Dim mvarVLMIN As Double
        Dim mvarVLMAX As Double
        Dim mvarREFANT As Double
        Dim mvarVLANT As Double
        '###########################################################
        '## Leitura das informações contidas no cadastro de rubrica
        On Error GoTo L3
        '##
        vSQL = "SELECT rubReferMinima,rubReferMaxima,rubValorMinimo,rubValorMaximo"
        vSQL = vSQL & " FROM RUBRICA"
        ' Limits are looked up under CR77Lib.P_EmpRubrica, not under CodEmpresa.
        vSQL = vSQL & " WHERE rubCodEmpresa='" & fSqlTexto(CR77Lib.P_EmpRubrica) & "'"
        vSQL = vSQL & " AND rubCodigoRubrica=" & mmovCodRubrica
        vDs = mvarCn.Execute(vSQL, , 0)
        '##Verificação da existência da rubrica no cadastro
        If vDs.EOF Then
            mvarRetorno = 2
            GoTo L2
        End If
        '###########################################################
        '## Obtenção dos valores máximos e mínimos exigidos para a rubrica
        mvarREFMIN = CR77Lib.oLib.CR_fFormataValor(vDs("rubReferMinima").Value)
        mvarREFMAX = CR77Lib.oLib.CR_fFormataValor(vDs("rubReferMaxima").Value)
        mvarVLMIN = CR77Lib.oLib.CR_fFormataValor(vDs("rubValorMinimo").Value)
        mvarVLMAX = CR77Lib.oLib.CR_fFormataValor(vDs("rubValorMaximo").Value)
        If Not vDs Is Nothing Then vDs.Close()
        vDs = Nothing
        '##
        '###########################################################
        '## Verificação do tipo de evento:->INCLUSÃO-UPDATE,EXCLUSÃO-INSERT
        vSQL = "SELECT * FROM MOVIMENTO "
        vSQL = vSQL & " WHERE movCodPessoa=" & mmovCodPessoa
        vSQL = vSQL & " AND movDataCompetencia=" & mmovDataCompetencia
        vSQL = vSQL & " AND movTipoFolha='" & fSqlTexto(mmovTipoFolha) & "'"
        vSQL = vSQL & " AND movTipoFolhaSecund='" & fSqlTexto(mmovTipoFolhaSecund) & "'"
        vSQL = vSQL & " AND movDtInicVigencial=" & CR77Lib.oLib.CR_FormatData(mmovDtInicVigencial, mvarTipoBanco)
        vSQL = vSQL & " AND movCodRubrica=" & mmovCodRubrica
        vSQL = vSQL & " AND movCodLotacao='" & fSqlTexto(mmovCodLotacao) & "'"
        vSQL = vSQL & " AND movDtLancamento=" & CR77Lib.oLib.CR_FormatData(mmovDtLancamento, mvarTipoBanco)
        vDs = mvarCn.Execute(vSQL, , 0)
        If vDs.EOF Then '##INCLUÍNDO o registro
            ' Limits are inclusive: with minimum 0 and maximum 30, a Referencia of 30 passes while
            ' 31 shows message 537 and leaves Retorno 2 with nothing written.
            If (mmovReferencia > mvarREFMAX) Or (mmovReferencia < mvarREFMIN) Then
                CR77Lib.oErr.CR_Msg(537, 16, "Crítica")
                mvarRetorno = 2
                GoTo L2
            End If
            If (mmovValor > mvarVLMAX) Or (mmovValor < mvarVLMIN) Then
                CR77Lib.oErr.CR_Msg(538, 16, "Crítica")
                mvarRetorno = 2
                GoTo L2
            End If
            '##Insert
            vSQL = "INSERT INTO MOVIMENTO"
            vSQL = vSQL & "(movCodPessoa,movTipoFolha,movTipoFolhaSecund,movDataCompetencia,"
            vSQL = vSQL & " movDtInicVigencial,movCodRubrica,movNroSequencial,movDtLancamento,"
            vSQL = vSQL & " movCodLotacao,movCodEmpresa,movDtFimVigencia,movCodCentroCusto,"
            vSQL = vSQL & " movReferencia,movValor,movNroFilial,movNroMatrExterno,"
            vSQL = vSQL & " movNroRegistro,movIdentProces)"
            vSQL = vSQL & " VALUES ("
            '##
            vSQL = vSQL & mmovCodPessoa & ","
            vSQL = vSQL & "'" & fSqlTexto(mmovTipoFolha) & "',"
            vSQL = vSQL & "'" & fSqlTexto(mmovTipoFolhaSecund) & "',"
            vSQL = vSQL & mmovDataCompetencia & ","
            vSQL = vSQL & CR77Lib.oLib.CR_FormatDataEdit(mmovDtInicVigencial, mvarTipoBanco, "") & ","
            vSQL = vSQL & mmovCodRubrica & ","
            vSQL = vSQL & mmovNroSequencial & ","
            vSQL = vSQL & CR77Lib.oLib.CR_FormatDataEdit(mmovDtLancamento, mvarTipoBanco, "") & ","
            vSQL = vSQL & "'" & fSqlTexto(mmovCodLotacao) & "',"
            vSQL = vSQL & "'" & fSqlTexto(mmovCodEmpresa) & "',"
            ' A blank end date is written as NULL instead of going through date formatting.
            If Trim(mmovDtFimVigencia) = "" Then
                vSQL = vSQL & "NULL,"
            Else
                vSQL = vSQL & CR77Lib.oLib.CR_FormatDataEdit(mmovDtFimVigencia, mvarTipoBanco, "") & ","
            End If
            vSQL = vSQL & "'" & fSqlTexto(mmovCodCentroCusto) & "',"
            ' Both doubles pass through CR_DesformatVlr before being placed unquoted in the
            ' statement.
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mmovReferencia) & ","
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mmovValor) & ","
            vSQL = vSQL & mmovNroFilial & ","
            vSQL = vSQL & mmovNroMatrExterno & ","
            vSQL = vSQL & mmovNroRegistro & ","
            vSQL = vSQL & "'" & fSqlTexto(mmovIdentProces) & "')"
        Else
            ' Stored values are taken from the first matching row and feed both the accumulated
            ' range check and the UPDATE.
            mvarREFANT = CR77Lib.oLib.CR_fFormataValor(vDs("movReferencia").Value)
            mvarVLANT = CR77Lib.oLib.CR_fFormataValor(vDs("movValor").Value)
            '##Leitura de valores já existentes para custo e valor igrejas change 28660
            '##Update
            If mvarFlagSoma Then
                ' Accumulating mode checks the sum: stored Valor 100 plus new 50 with a maximum of
                ' 120 gives 150, so message 538 is shown and the row stays unchanged.
                If ((mmovReferencia + mvarREFANT) > mvarREFMAX) Or ((mmovReferencia + mvarREFANT) < mvarREFMIN) Then
                    CR77Lib.oErr.CR_Msg(537, 16, "Crítica")
                    mvarRetorno = 2
                    GoTo L2
                End If
                If ((mmovValor + mvarVLANT) > mvarVLMAX) Or ((mmovValor + mvarVLANT) < mvarVLMIN) Then
                    CR77Lib.oErr.CR_Msg(538, 16, "Crítica")
                    mvarRetorno = 2
                    GoTo L2
                End If
            Else
                If (mmovReferencia > mvarREFMAX) Or (mmovReferencia < mvarREFMIN) Then
                    CR77Lib.oErr.CR_Msg(537, 16, "Crítica")
                    mvarRetorno = 2
                    GoTo L2
                End If
                If (mmovValor > mvarVLMAX) Or (mmovValor < mvarVLMIN) Then
                    CR77Lib.oErr.CR_Msg(538, 16, "Crítica")
                    mvarRetorno = 2
                    GoTo L2
                End If
            End If
            vSQL = "UPDATE MOVIMENTO SET "
            vSQL = vSQL & "movCodEmpresa='" & fSqlTexto(mmovCodEmpresa) & "',"
            '##
            If Trim(mmovDtFimVigencia) = "" Then
                vSQL = vSQL & "movDtFimVigencia=NULL,"
            Else
                vSQL = vSQL & "movDtFimVigencia=" & CR77Lib.oLib.CR_FormatDataEdit(mmovDtFimVigencia, mvarTipoBanco, "") & ","
            End If
            '##
            vSQL = vSQL & "movCodCentroCusto='" & fSqlTexto(mmovCodCentroCusto) & "',"
            If mvarFlagSoma = True Then
                ' The stored value read above is written as a literal term of the sum, so the
                ' result is the value read earlier plus the new one, not a fresh column reference.
                vSQL = vSQL & "movReferencia=" & CR77Lib.oLib.CR_DesformatVlr(mvarREFANT) & "+" & CR77Lib.oLib.CR_DesformatVlr(mmovReferencia) & ","
                vSQL = vSQL & "movValor=" & CR77Lib.oLib.CR_DesformatVlr(mvarVLANT) & "+" & CR77Lib.oLib.CR_DesformatVlr(mmovValor) & ","
            Else
                vSQL = vSQL & "movReferencia=" & CR77Lib.oLib.CR_DesformatVlr(mmovReferencia) & ","
                vSQL = vSQL & "movValor=" & CR77Lib.oLib.CR_DesformatVlr(mmovValor) & ","
            End If
            '##
            vSQL = vSQL & "movNroFilial=" & mmovNroFilial & ","
            vSQL = vSQL & "movNroMatrExterno=" & mmovNroMatrExterno & ","
            vSQL = vSQL & "movNroRegistro=" & mmovNroRegistro & ","
            vSQL = vSQL & "movIdentProces='" & fSqlTexto(mmovIdentProces) & "'"
            '##WHERE
            vSQL = vSQL & " WHERE movCodPessoa=" & mmovCodPessoa
            vSQL = vSQL & " AND movTipoFolha='" & fSqlTexto(mmovTipoFolha) & "'"
            vSQL = vSQL & " AND movTipoFolhaSecund='" & fSqlTexto(mmovTipoFolhaSecund) & "'"
            vSQL = vSQL & " AND movDataCompetencia=" & mmovDataCompetencia
            vSQL = vSQL & " AND movDtInicVigencial=" & CR77Lib.oLib.CR_FormatData(mmovDtInicVigencial, mvarTipoBanco)
            vSQL = vSQL & " AND movCodRubrica=" & mmovCodRubrica
            vSQL = vSQL & " AND movCodLotacao='" & fSqlTexto(mmovCodLotacao) & "'"
            vSQL = vSQL & " AND movDtLancamento=" & CR77Lib.oLib.CR_FormatData(mmovDtLancamento, mvarTipoBanco)
            ' The fields take the saved totals, so after stored 100 plus 50 the caller reads Valor
            ' 150.
            If mvarFlagSoma = True Then
                mmovReferencia = mmovReferencia + mvarREFANT
                mmovValor = mmovValor + mvarVLANT
            End If
        End If
        ' One Execute runs whichever INSERT or UPDATE was built; Retorno becomes 0 only if it
        ' returns without error.
        mvarCn.Execute(vSQL)
        mvarRetorno = 0
L2:
        ' Shared cleanup for success, rejection and, through Resume L2, errors, so the lookup
        ' recordset is always released.
        If Not vDs Is Nothing Then vDs.Close()
        vDs = Nothing
        Exit Sub
L3:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        Resume L2
    End Sub
    '##
    '###################
    'Move dados para as variáveis de instância
    Private Sub sMoveDados()
        ' Copies the current recordset row into the fields, turning NULL into 0 for numbers and ""
        ' for text and dates; on an error Retorno is 2 and the fields already copied keep their
        ' new values.
        On Error GoTo L0
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Reached only with an open recordset positioned on a row.
        If IsDBNull(mvarDset("movCodPessoa").Value) Then
            mmovCodPessoa = 0
        Else
            mmovCodPessoa = mvarDset("movCodPessoa").Value
        End If
        If IsDBNull(mvarDset("movCodEmpresa").Value) Then
            mmovCodEmpresa = ""
        Else
            mmovCodEmpresa = mvarDset("movCodEmpresa").Value
        End If
        If IsDBNull(mvarDset("movTipoFolha").Value) Then
            mmovTipoFolha = ""
        Else
            mmovTipoFolha = mvarDset("movTipoFolha").Value
        End If
        If IsDBNull(mvarDset("movTipoFolhaSecund").Value) Then
            mmovTipoFolhaSecund = ""
        Else
            mmovTipoFolhaSecund = mvarDset("movTipoFolhaSecund").Value
        End If
        If IsDBNull(mvarDset("movDataCompetencia").Value) Then
            mmovDataCompetencia = 0
        Else
            mmovDataCompetencia = mvarDset("movDataCompetencia").Value
        End If
        If IsDBNull(mvarDset("movDtInicVigencial").Value) Then
            ' Dates become "" rather than Nothing so later Trim tests in Salva treat them as
            ' blank.
            mmovDtInicVigencial = ""
        Else
            mmovDtInicVigencial = mvarDset("movDtInicVigencial").Value
        End If
        If IsDBNull(mvarDset("movDtFimVigencia").Value) Then
            mmovDtFimVigencia = ""
        Else
            mmovDtFimVigencia = mvarDset("movDtFimVigencia").Value
        End If
        If IsDBNull(mvarDset("movCodRubrica").Value) Then
            mmovCodRubrica = 0
        Else
            mmovCodRubrica = mvarDset("movCodRubrica").Value
        End If
        If IsDBNull(mvarDset("movNroSequencial").Value) Then
            mmovNroSequencial = 0
        Else
            mmovNroSequencial = mvarDset("movNroSequencial").Value
        End If
        If IsDBNull(mvarDset("movDtLancamento").Value) Then
            mmovDtLancamento = ""
        Else
            mmovDtLancamento = mvarDset("movDtLancamento").Value
        End If
        If IsDBNull(mvarDset("movCodLotacao").Value) Then
            mmovCodLotacao = ""
        Else
            mmovCodLotacao = mvarDset("movCodLotacao").Value
        End If
        If IsDBNull(mvarDset("movCodCentroCusto").Value) Then
            mmovCodCentroCusto = ""
        Else
            mmovCodCentroCusto = mvarDset("movCodCentroCusto").Value
        End If
        If IsDBNull(mvarDset("movReferencia").Value) Then
            mmovReferencia = 0
        Else
            ' Numeric columns go through CR_fFormataValor before being stored as Double.
            mmovReferencia = CR77Lib.oLib.CR_fFormataValor(mvarDset("movReferencia").Value)
        End If
        '##
        If IsDBNull(mvarDset("movValor").Value) Then
            mmovValor = 0
        Else
            mmovValor = CR77Lib.oLib.CR_fFormataValor(mvarDset("movValor").Value)
        End If
        If IsDBNull(mvarDset("movReserva").Value) Then
            mmovReserva = ""
        Else
            ' Reserva is filled only here; Salva never writes it back.
            mmovReserva = mvarDset("movReserva").Value
        End If
        If IsDBNull(mvarDset("movNroFilial").Value) Then
            mmovNroFilial = 0
        Else
            mmovNroFilial = mvarDset("movNroFilial").Value
        End If
        If IsDBNull(mvarDset("movNroMatrExterno").Value) Then
            mmovNroMatrExterno = 0
        Else
            mmovNroMatrExterno = mvarDset("movNroMatrExterno").Value
        End If
        If IsDBNull(mvarDset("movNroRegistro").Value) Then
            mmovNroRegistro = 0
        Else
            mmovNroRegistro = mvarDset("movNroRegistro").Value
        End If
        If IsDBNull(mvarDset("movIdentProces").Value) Then
            mmovIdentProces = ""
        Else
            mmovIdentProces = mvarDset("movIdentProces").Value
        End If
        mvarRetorno = 0
        Exit Sub
L0:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2
    End Sub
    '##
    '###################
    'Deleta registros
    Public Sub Exclui()
        ' Deletes rows matching the company, competence, secondary type, start date, rubric,
        ' posting date and lotação held in the fields; TipoFolha is not filtered, so matching rows
        ' of every payroll type go.
        Dim vSQL As String
        On Error GoTo L0
        '##1,delete de dados do movimento somente da matrícula em questão

        vSQL = "DELETE FROM MOVIMENTO "
        vSQL = vSQL & " WHERE movCodEmpresa='" & fSqlTexto(mmovCodEmpresa) & "'"
        vSQL = vSQL & " AND movDataCompetencia=" & mmovDataCompetencia
        vSQL = vSQL & " AND movTipoFolhaSecund='" & fSqlTexto(mmovTipoFolhaSecund) & "'"
        vSQL = vSQL & " AND movDtInicVigencial = " & CR77Lib.oLib.CR_FormatData(mmovDtInicVigencial, mvarTipoBanco)
        vSQL = vSQL & " AND movCodRubrica=" & mmovCodRubrica
        vSQL = vSQL & " AND movDtLancamento=" & CR77Lib.oLib.CR_FormatData(mmovDtLancamento, mvarTipoBanco)
        vSQL = vSQL & " AND movCodLotacao='" & fSqlTexto(mmovCodLotacao) & "' "
        ' Lot mode deletes the entry for every person of the process identifier; otherwise only
        ' CodPessoa's.
        If mvarLoteSet Then
            vSQL = vSQL & " AND movIdentProces='" & fSqlTexto(mmovIdentProces) & "'"
        Else
            vSQL = vSQL & " AND movCodPessoa=" & mmovCodPessoa
        End If
        mvarCn.Execute(vSQL)
        mvarRetorno = 0
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
    End Sub
    '##
    '###################
    'Retorno do próximo elemento da coleção verificando EOF
    Public Sub LeProximo()
        ' Errors here are suppressed rather than reported; a failed MoveNext falls through to the
        ' EOF test.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        ' Past the last row Retorno becomes 1 and the fields keep the previous row's values.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        Call sMoveDados()
    End Sub
    '###################
    'Libera classe
    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Closes only the working recordset; the connection given through BD is left open for its
    ''' owner.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not (mvarDset) Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing
    End Sub
    '##
    Public Sub New()
        ' Runs the empty initialisation routine; all fields start from their declared defaults.
        MyBase.New()
        Class_Initialize_VB6()
    End Sub
    '###################
    ' IDisposable
    Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
        ' Releases the recordset and skips finalisation, since the class has no finalizer work
        ' left.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Runs the cleanup whatever the value of disposing.
        Class_Terminate_VB6()
    End Sub

End Class
