Imports VBLibrary

''' <summary>
''' Loads, inserts, updates and deletes salary-change requests in the SOLIC_ALTERACAO_SALARIO table
''' through an ADO connection supplied by the caller, keyed by the requester and requested codes.
''' Before any database call, the caller must set BDConexao and BDClasse; every public operation
''' checks both and raises 1002 or 1020 otherwise. Each statement is written with typed value
''' markers and passed through CR77Lib.oSQL.CR_Traduz, and only the SQL that call generates is
''' executed. Carrega and BuscaSolicitacao rebuild the shared collection of o77SolicAltSalarial
''' objects read through Item, Contador and SolicAltSalariais, filtered by status and by the
''' DataIni/DataFim range. Inclui and Edita first call BuscaChave to require that the key is absent
''' or present.
''' </summary>
Friend Class o77CadSolicAltSalariais
    Implements IDisposable
    'local variable(s) to hold property value(s)
    Private Const ctObj As String = "o77CadSolicAltSalariais:" 'nome da classe para erros
    Private Const ctErr As String = "HUMANUS" 'Descricao do módulo

    ''' <summary>
    ''' Set to 15 or 45 just before Inclui or Edita raises a key error, so it keeps the last such
    ''' code.
    ''' </summary>
    Private mCodErro As Integer
    Private mDescErro As String
    Private mTipoErro As Short

    'local variable(s) to hold property value(s)
    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' Scratch recordset used only while a load runs; it is replaced at the start of each load and
    ''' released once all rows are copied.
    ''' </summary>
    Private mDset As ADODB.Recordset
    ''' <summary>
    ''' Stays Nothing until Carrega or BuscaSolicitacao runs; each load builds a new collection
    ''' rather than clearing the old one.
    ''' </summary>
    Private mSolicAltSalariais As Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' -1 is the "not set" value assigned in New; every method refuses to run while it is still -1.
    ''' </summary>
    Private mTipoBanco As Short
    ''' <summary>
    ''' 3 means "any status" in BuscaSolicitacao; because a Short starts at 0, leaving this unset
    ''' filters on status 0.
    ''' </summary>
    Private mSelSituacao As Short
    ''' <summary>
    ''' The date filter applies only when both DataIni and DataFim pass IsDate6; if either is empty
    ''' or invalid, no date filter is added.
    ''' </summary>
    Private mDataIni As String
    Private mDataFim As String

    Public WriteOnly Property DataFim() As String
        Set(ByVal Value As String)
            mDataFim = Value
        End Set
    End Property


    Public WriteOnly Property DataIni() As String
        Set(ByVal Value As String)
            mDataIni = Value
        End Set
    End Property


    Public WriteOnly Property SelSituacao() As Short
        Set(ByVal Value As Short)
            mSelSituacao = Value
        End Set
    End Property


    ''' <summary>
    ''' Holds the connection passed in; this class never opens or closes it.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx

        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = Value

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
    ''' Returns the collection itself, so a reference kept by the caller goes stale after the next
    ''' load replaces it.
    ''' </summary>
    Public ReadOnly Property SolicAltSalariais() As Collection
        Get
            SolicAltSalariais = mSolicAltSalariais

        End Get
    End Property

    ''' <summary>
    ''' The index goes straight to a VB Collection, so the first request is 1, not 0.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77SolicAltSalarial
        Get
            Item = mSolicAltSalariais(pIndice)

        End Get
    End Property

    ''' <summary>
    ''' Calls Count on the collection, so a load must run first.
    ''' </summary>
    Public ReadOnly Property Contador() As Short
        Get
            Contador = mSolicAltSalariais.Count()

        End Get
    End Property


    ''' <summary>
    ''' Returns True when at least one row matches the requester and requested pair; Inclui and
    ''' Edita use it as their existence test.
    ''' </summary>
    Private Function BuscaChave(ByVal pCodRequisitante As Integer, _
                                ByVal pCodRequisitado As Integer) As Boolean
        Dim rRs As ADODB.Recordset
        Dim sSQL As String

        sSQL = ""

        'testa se a conexão é valida
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        End If

        'testa se o tipo do banco foi definido
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If

        ' Selects every column only to test whether a row exists; just EOF is read.
        sSQL = "SELECT * FROM SOLIC_ALTERACAO_SALARIO"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " sasCodRequisitante =%" & pCodRequisitante
        sSQL = sSQL & " AND sasCodRequisitado =%" & pCodRequisitado

        ' CR_Traduz converts the marked-up statement into the SQL it generates; on failure, its
        ' message and the SQL it produced go into error 1019.
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL) Then
                rRs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If

        End With

        If rRs.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If

        rRs = Nothing

    End Function

    ''' <summary>
    ''' Loads only the requests for one requester and requested pair into the collection, applying
    ''' the mSelSituacao and date filters.
    ''' </summary>
    Public Sub BuscaSolicitacao(ByVal pCodRequisitante As Integer, _
                                ByVal pCodRequisitado As Integer)

        Dim oSolicAltSalarial As o77SolicAltSalarial
        Dim sSQL As String

        sSQL = ""

        'testa se a conexão é valida
        If mCnx Is Nothing Then
            ' Errors raised here carry "Carrega" as their source, the same as Carrega's.
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If

        'testa se o tipo do banco foi definido
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If


        mDset = Nothing
        mDset = New ADODB.Recordset

        If Not mSolicAltSalariais Is Nothing Then
            mSolicAltSalariais = Nothing
        End If
        mSolicAltSalariais = New Collection

        Err.Clear()

        sSQL = "SELECT * FROM SOLIC_ALTERACAO_SALARIO"
        ' The two ? placeholders are filled positionally by fConsultaCnx with pCodRequisitante and
        ' then pCodRequisitado.
        sSQL = sSQL & " WHERE sasCodRequisitante = ? AND sasCodRequisitado = ?"
        ' Example: mSelSituacao = 1 adds " AND sasSituacao = %1"; the value 3 skips the status
        ' filter.
        If mSelSituacao <> 3 Then
            sSQL = sSQL & " AND sasSituacao = %" & mSelSituacao

        End If
        If VB6Methods.IsDate6(mDataIni) And VB6Methods.IsDate6(mDataFim) Then
            sSQL = sSQL & " AND sasDataRequisicao BETWEEN @" & mDataIni & " AND @" & mDataFim
        End If

        sSQL = sSQL & " ORDER BY sasCodRequisitante ASC"

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL) Then
                ' The arguments after the SQL follow the order of the ? placeholders, so swapping
                ' them would match the wrong pair.
                mDset = CR77LibLogin.fConsultaCnx(mCnx, .CR_SQLGerado, pCodRequisitante, pCodRequisitado)

            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)

            End If

        End With


        While Not mDset.EOF
            'cria um novo objeto a ser populado
            oSolicAltSalarial = New o77SolicAltSalarial

            ' Prepending 0 makes the value a string before conversion: 7 becomes "07" and is
            ' stored as 7, and an empty field becomes "0".
            oSolicAltSalarial.CodRequisitante = 0 & mDset.Fields("sasCodRequisitante").Value
            oSolicAltSalarial.CodRequisitado = 0 & mDset.Fields("sasCodRequisitado").Value
            oSolicAltSalarial.DataRequisicao = "" & mDset.Fields("sasDataRequisicao").Value
            oSolicAltSalarial.CodCargo = "" & mDset.Fields("sasCodCargo").Value
            oSolicAltSalarial.NroNivel = 0 & mDset.Fields("sasNroNivel").Value
            oSolicAltSalarial.Salario = 0 & mDset.Fields("sasSalario").Value
            ' The four 250-character observation columns are joined back into one text, the
            ' reverse of the split in Inclui and Edita.
            oSolicAltSalarial.Observacao = "" & mDset.Fields("sasObservacao1").Value & mDset.Fields("sasObservacao2").Value & mDset.Fields("sasObservacao3").Value & mDset.Fields("sasObservacao4").Value
            oSolicAltSalarial.DataAprovacao = "" & mDset.Fields("sasDataAprovacao").Value
            oSolicAltSalarial.CodAprovador = 0 & mDset.Fields("sasCodAprovador").Value
            oSolicAltSalarial.DataProgramada = "" & mDset.Fields("sasDataProgramada").Value
            oSolicAltSalarial.Situacao = 0 & mDset.Fields("sasSituacao").Value

            'adiciona o objeto na coleção
            mSolicAltSalariais.Add(oSolicAltSalarial)

            'move pro proximo registro
            mDset.MoveNext()

        End While
        ' Closed here so the recordset is not left open after all rows have been copied into
        ' objects.
        mDset.Close()

        mDset = Nothing


    End Sub


    ''' <summary>
    ''' Rebuilds the collection from every request, optionally filtered by status and the
    ''' DataIni/DataFim range, ordered by requester.
    ''' </summary>
    Public Sub Carrega(ByVal pSituacao As hSituacao)
        'objetivo: carrega a collection de Solicitacoes no recordset mDset

        Dim oSolicAltSalarial As o77SolicAltSalarial
        Dim sSQL As String

        sSQL = ""

        'testa se a conexão é valida
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If

        'testa se o tipo do banco foi definido
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If


        mDset = Nothing
        mDset = New ADODB.Recordset

        If Not mSolicAltSalariais Is Nothing Then
            mSolicAltSalariais = Nothing
        End If
        mSolicAltSalariais = New Collection

        Err.Clear()

        sSQL = "SELECT * FROM SOLIC_ALTERACAO_SALARIO"
        ' hSituacao.h3Todas means no status condition, so no WHERE is written at this point.
        If pSituacao <> hSituacao.h3Todas Then
            sSQL = sSQL & " WHERE sasSituacao = %" & pSituacao

        End If
        If VB6Methods.IsDate6(mDataIni) And VB6Methods.IsDate6(mDataFim) Then
            ' The keyword depends on whether a status condition was written: with h3Todas the date
            ' range opens the WHERE; otherwise it is joined with AND.
            sSQL = sSQL & IIf(pSituacao = hSituacao.h3Todas, " WHERE ", " AND ") & " sasDataRequisicao BETWEEN @" & mDataIni & " AND @" & mDataFim
        End If

        sSQL = sSQL & " ORDER BY sasCodRequisitante ASC"

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL) Then
                ' Unlike BuscaSolicitacao, the full statement goes straight to Execute because it
                ' has no placeholders.
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)

            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)

            End If

        End With


        While Not mDset.EOF
            'cria um novo objeto a ser populado
            oSolicAltSalarial = New o77SolicAltSalarial

            oSolicAltSalarial.CodRequisitante = 0 & mDset.Fields("sasCodRequisitante").Value
            oSolicAltSalarial.CodRequisitado = 0 & mDset.Fields("sasCodRequisitado").Value
            oSolicAltSalarial.DataRequisicao = "" & mDset.Fields("sasDataRequisicao").Value
            oSolicAltSalarial.CodCargo = "" & mDset.Fields("sasCodCargo").Value
            oSolicAltSalarial.NroNivel = 0 & mDset.Fields("sasNroNivel").Value
            oSolicAltSalarial.Salario = 0 & mDset.Fields("sasSalario").Value
            oSolicAltSalarial.Observacao = "" & mDset.Fields("sasObservacao1").Value & mDset.Fields("sasObservacao2").Value & mDset.Fields("sasObservacao3").Value & mDset.Fields("sasObservacao4").Value
            oSolicAltSalarial.DataAprovacao = "" & mDset.Fields("sasDataAprovacao").Value
            oSolicAltSalarial.CodAprovador = 0 & mDset.Fields("sasCodAprovador").Value
            oSolicAltSalarial.DataProgramada = "" & mDset.Fields("sasDataProgramada").Value
            oSolicAltSalarial.Situacao = 0 & mDset.Fields("sasSituacao").Value

            'adiciona o objeto na coleção
            mSolicAltSalariais.Add(oSolicAltSalarial)

            'move pro proximo registro
            mDset.MoveNext()
            ' Lets pending UI events run between rows while a large table loads.
            VB6Methods.DoEvents6()

        End While
        mDset.Close()

        mDset = Nothing


    End Sub

    ''' <summary>
    ''' Inserts one request; an existing key raises error 15 before any INSERT runs.
    ''' </summary>
    Public Sub Inclui(ByVal pSolic As o77SolicAltSalarial)

        Dim sSQL As String

        sSQL = ""

        'testa se a conexão é valida
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", , ctErr)
        End If

        'testa se o tipo do banco foi definido
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If

        'se encontrar o registro, então gera o erro 15 que é o erro tratado
        'lá no X47 como sendo chave duplicada
        If BuscaChave(pSolic.CodRequisitante, pSolic.CodRequisitado) Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        sSQL = "INSERT INTO SOLIC_ALTERACAO_SALARIO ("
        sSQL = sSQL & "sasCodRequisitante,"
        sSQL = sSQL & "sasCodRequisitado,"
        sSQL = sSQL & "sasDataRequisicao,"
        sSQL = sSQL & "sasCodCargo,"
        sSQL = sSQL & "sasNroNivel,"
        sSQL = sSQL & "sasSalario,"
        sSQL = sSQL & "sasObservacao1,"
        sSQL = sSQL & "sasObservacao2,"
        sSQL = sSQL & "sasObservacao3,"
        sSQL = sSQL & "sasObservacao4,"
        sSQL = sSQL & "sasDataAprovacao,"
        sSQL = sSQL & "sasCodAprovador,"
        sSQL = sSQL & "sasDataProgramada,"
        sSQL = sSQL & "sasSituacao"
        sSQL = sSQL & ") VALUES ("

        ' Each value carries a marker for CR_Traduz: % before integers, @ before dates, $[ ]
        ' around text and # before the salary.
        sSQL = sSQL & "%" & pSolic.CodRequisitante
        sSQL = sSQL & ",%" & pSolic.CodRequisitado
        ' A date that fails IsDate6, including an empty one, is written as SQL null.
        If Not VB6Methods.IsDate6(pSolic.DataRequisicao) Then
            sSQL = sSQL & ",null"
        Else
            sSQL = sSQL & ",@" & pSolic.DataRequisicao
        End If
        sSQL = sSQL & ",$[" & pSolic.CodCargo & "]"
        sSQL = sSQL & ",%" & pSolic.NroNivel
        sSQL = sSQL & ",#" & pSolic.Salario
        ' Mid splits the text across the four columns. Example: 600 characters give 250, 250, 100
        ' and an empty string; anything past 1000 characters is not stored.
        sSQL = sSQL & ",$[" & Mid(pSolic.Observacao, 1, 250) & "]"
        sSQL = sSQL & ",$[" & Mid(pSolic.Observacao, 251, 250) & "]"
        sSQL = sSQL & ",$[" & Mid(pSolic.Observacao, 501, 250) & "]"
        sSQL = sSQL & ",$[" & Mid(pSolic.Observacao, 751, 250) & "]"
        If Not VB6Methods.IsDate6(pSolic.DataAprovacao) Then
            sSQL = sSQL & ",null"
        Else
            sSQL = sSQL & ",@" & pSolic.DataAprovacao
        End If
        sSQL = sSQL & ",%" & pSolic.CodAprovador
        If Not VB6Methods.IsDate6(pSolic.DataProgramada) Then
            sSQL = sSQL & ",null"
        Else
            sSQL = sSQL & ",@" & pSolic.DataProgramada
        End If
        sSQL = sSQL & ",%" & pSolic.Situacao
        sSQL = sSQL & ")"
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL) Then
                mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)

            End If

        End With

    End Sub
    Public Sub Edita(ByVal pObjeto As o77SolicAltSalarial)

        Dim sSQL As String

        sSQL = ""

        'testa se a conexão é valida
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If

        'testa se o tipo do banco foi definido
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If

        ' Raises 45 when the key is missing, so the UPDATE never runs against a nonexistent row.
        If Not BuscaChave(pObjeto.CodRequisitante, pObjeto.CodRequisitado) Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        ' Rewrites every non-key column from the object; the key columns appear only in the WHERE
        ' clause.
        sSQL = "UPDATE SOLIC_ALTERACAO_SALARIO SET "
        If Not VB6Methods.IsDate6(pObjeto.DataRequisicao) Then
            sSQL = sSQL & "sasDataRequisicao = null"
        Else
            sSQL = sSQL & "sasDataRequisicao = @" & pObjeto.DataRequisicao
        End If
        sSQL = sSQL & ",sasCodCargo = $[" & pObjeto.CodCargo & "]"
        sSQL = sSQL & ",sasNroNivel = %" & pObjeto.NroNivel
        sSQL = sSQL & ",sasSalario = #" & pObjeto.Salario
        sSQL = sSQL & ",sasObservacao1 = $[" & Mid(pObjeto.Observacao, 1, 250) & "]"
        sSQL = sSQL & ",sasObservacao2 = $[" & Mid(pObjeto.Observacao, 251, 250) & "]"
        sSQL = sSQL & ",sasObservacao3 = $[" & Mid(pObjeto.Observacao, 501, 250) & "]"
        sSQL = sSQL & ",sasObservacao4 = $[" & Mid(pObjeto.Observacao, 751, 250) & "]"
        If Not VB6Methods.IsDate6(pObjeto.DataAprovacao) Then
            sSQL = sSQL & ",sasDataAprovacao = null"
        Else
            sSQL = sSQL & ",sasDataAprovacao = @" & pObjeto.DataAprovacao
        End If
        sSQL = sSQL & ",sasCodAprovador = %" & pObjeto.CodAprovador
        If Not VB6Methods.IsDate6(pObjeto.DataProgramada) Then
            sSQL = sSQL & ",sasDataProgramada = null"
        Else
            sSQL = sSQL & ",sasDataProgramada = @" & pObjeto.DataProgramada
        End If
        sSQL = sSQL & ",sasSituacao = %" & pObjeto.Situacao
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " sasCodRequisitante =%" & pObjeto.CodRequisitante
        sSQL = sSQL & " AND sasCodRequisitado =%" & pObjeto.CodRequisitado


        With CR77Lib.oSQL
            If .CR_Traduz(sSQL) Then
                mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)

            End If

        End With

    End Sub
    ''' <summary>
    ''' Deletes by key without checking BuscaChave, so a key with no row simply affects no rows and
    ''' raises nothing.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77SolicAltSalarial)

        Dim sSQL As String
        Dim oSolic As o77SolicAltSalarial

        sSQL = ""

        'testa se a conexão é valida
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Exclui", , ctErr)
        End If

        'testa se o tipo do banco foi definido
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If

        ' Only the two key properties are read from the object.
        oSolic = pObjeto

        sSQL = "DELETE FROM SOLIC_ALTERACAO_SALARIO"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " sasCodRequisitante =%" & oSolic.CodRequisitante
        sSQL = sSQL & "  AND sasCodRequisitado =%" & oSolic.CodRequisitado


        oSolic = Nothing

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL) Then
                mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)

            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)

            End If

        End With

    End Sub


    Private Sub Class_Initialize_VB6()

    End Sub

    ''' <summary>
    ''' Drops the references to the recordset and the connection without closing the connection; it
    ''' is reached through Dispose.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        ' Errors while releasing are ignored, so disposal does not throw.
        On Error Resume Next

        mDset = Nothing
        mCnx = Nothing

    End Sub
    ''' <summary>
    ''' Starts with no connection, the type not set and empty dates, which makes the date filters
    ''' inactive until both dates are supplied.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mDescErro = ""

        mCnx = Nothing
        mDset = Nothing

        mTipoBanco = -1
        mDataIni = ""
        mDataFim = ""
        Class_Initialize_VB6()

    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Runs the same release whether or not disposing is True.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
