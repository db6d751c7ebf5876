' Reads and writes rows of the HEADCOUNTCOMP table for one head-count key (company, period,
' branch, location, person) through an ADODB connection that the caller supplies. Callers set the
' key and count properties, then call BuscaChave to learn whether the row exists, and Salva then
' inserts or updates based on that result. MontaSet and LeProximo open a recordset and copy each
' row into the same fields through sMoveDados. CritGeracao checks, over a range of periods, that
' the stored Quebra, AgrupLotac and SubDivisao settings hold one value each. Every statement is
' built as text with $[ ] and % markers and passed through CR77Lib.oSQL.CR_Traduz before
' execution, and outcomes come back through Retorno (0 done, 1 no row, 2 error) or a Boolean
' result.
Option Strict Off
Option Explicit On
Imports ADODB
''' <summary>
''' Instances keep state between calls: the key fields drive every query, and BuscaChave leaves
''' flags that Salva reads. If the key changes between those two calls, Salva acts on the existence
''' result of the old key.
''' </summary>
Friend Class o77HeadCount
    Implements IDisposable

    ' Declaracoes ----------------------------------------------------------------------------
    Private Const ctObj As String = "o76HeadCountComp"

    ' Variaveis de Trabalho ------------------------------------------------------------------
    Private mChaveExiste As Boolean
    ''' <summary>
    ''' mChaveExiste records whether BuscaChave found the row. mBuscaChave becomes True only when
    ''' BuscaChave finishes its query, and Salva refuses to run while it is False.
    ''' </summary>
    Private mBuscaChave As Boolean
    ''' <summary>
    ''' Assigned through BDConexao. CritGeracao, MontaSet and BuscaChave report an error and stop
    ''' when it is Nothing.
    ''' </summary>
    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' Opened by MontaSet and advanced by LeProximo. sMoveDados reads whatever row it currently
    ''' points at.
    ''' </summary>
    Private mDset As ADODB.Recordset
    ''' <summary>
    ''' Result code read through Retorno: 0 means the operation completed, 1 means no row or end of
    ''' the recordset, 2 means an error was reported.
    ''' </summary>
    Private mRetorno As Short
    Private mTotalSet As Boolean
    Private mOrdemSet As Short
    ''' <summary>
    ''' Starts at -1 in the constructor until BDClasse assigns it. CritGeracao, MontaSet and
    ''' BuscaChave refuse to run while it is still -1.
    ''' </summary>
    Private mTipoBanco As Short
    Private mCodEmpresa As String
    Private mCompetencia As Integer
    Private mNroFilial As Short
    Private mCodLotacao As String
    Private mCodPessoa As Integer
    Private mQtdAtivos As Integer
    Private mQtdAfastados As Integer
    Private mQtdAdmitidos As Integer
    Private mQtdDemitidos As Integer
    Private mQtdEspontanea As Integer
    ''' <summary>
    ''' Chooses the single count column that Salva's UPDATE writes: 1 QtdAtivos, 2 QtdAfastados, 3
    ''' QtdAdmitidos, 4 QtdDemitidos, 5 QtdEspontanea.
    ''' </summary>
    Private mTpAtl As Short
    ''' <summary>
    ''' mPerInicial and mPerFinal bound the period range used only by CritGeracao, while
    ''' mCompetencia is the single period of the key.
    ''' </summary>
    Private mPerInicial As Integer
    Private mPerFinal As Integer
    ''' <summary>
    ''' When 0, CritGeracao restricts its queries to mCodEmpresa; any other value checks the period
    ''' range across all companies.
    ''' </summary>
    Private mEmissaoGeral As Short
    ''' <summary>
    ''' These three settings are filled by CritGeracao and written by Salva on both insert and
    ''' update. CritGeracao sets a field to 9 when it finds more than one distinct value for it.
    ''' </summary>
    Private mQuebra As Short
    Private mAgrupLotac As Short
    Private mSubDivisao As Short

    Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal value As String)
            mCodEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Checks the stored settings as a cascade: first the distinct Quebra values in the range,
    ''' then, only when Quebra is 2, AgrupLotac, and then SubDivisao. Each step requires at most one
    ''' distinct value. The values found are left in mQuebra, mAgrupLotac and mSubDivisao for later
    ''' use by Salva.
    ''' </summary>
    Function CritGeracao() As Boolean
        ' **********************************************************************************
        '   Parametros Obrigatorios
        '       Chave
        '       Tabela Selecionada
        '   Retorno
        '       True            : Parametros OK
        '       False           : Falta Parametro
        ' **********************************************************************************

        ' ---------------------------
        ' Verifica parametros
        ' ---------------------------
        On Error GoTo Rotina_Erro

        Dim vSQL As String = ""

        ' Both precondition failures return False, the same result as mixed settings, so callers
        ' cannot tell them apart by the return value alone.
        If mCnx Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: Gritério de Geração", 1)
            CritGeracao = False
            Exit Function
        End If

        If mTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: Gritério de Geração", 1)
            CritGeracao = False
            Exit Function
        End If

        ' ---------------------------------------------------
        ' Monta Instrucao SQL para selecionar os dados
        ' ---------------------------------------------------
        vSQL = "SELECT DISTINCT Quebra FROM HEADCOUNTCOMP"

        ' Example with mEmissaoGeral 0 and a range of 202401 to 202412: the WHERE clause filters
        ' on the company and on Competencia between those two bounds, inclusive. With any other
        ' mEmissaoGeral, only the period bounds apply.
        vSQL = vSQL & " WHERE "
        If mEmissaoGeral = 0 Then
            vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
            vSQL = vSQL & " AND Competencia >= %" & mPerInicial & " AND Competencia <=%" & mPerFinal
        Else
            vSQL = vSQL & " Competencia >= %" & mPerInicial & " AND Competencia <=%" & mPerFinal
        End If

        Dim vMSet As ADODB.Recordset
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                vMSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Gritério de Geração", 0)
                GoTo Rotina_Sai
            End If
        End With
        Dim vQtd As Short
        vQtd = 0
        ' Counts the distinct rows, and mQuebra ends with the last value read. With no rows, vQtd
        ' stays 0 and mQuebra keeps its earlier value, so the checks below run against that value.
        Do While vMSet.EOF = False
            vQtd = vQtd + 1
            mQuebra = vMSet.Fields("Quebra").Value
            vMSet.MoveNext()
        Loop

        ' Example: stored Quebra values 1 and 2 give vQtd 2, so the result is False and mQuebra
        ' becomes 9. A single value of 1 gives True with mAgrupLotac reset to 0, and a single
        ' value of 2 moves on to the AgrupLotac check.
        If vQtd > 1 Then
            CritGeracao = False
            mQuebra = 9
        Else
            ' Only a uniform Quebra of 2 needs the deeper checks. In the other cases mSubDivisao
            ' is not touched and keeps whatever value it already had.
            If mQuebra <> 2 Then
                CritGeracao = True
                mAgrupLotac = 0
            Else
                ' Uses the same filter as the Quebra query, so all three checks cover exactly the
                ' same set of rows.
                vSQL = "SELECT DISTINCT AgrupLotac FROM HEADCOUNTCOMP"

                vSQL = vSQL & " WHERE "
                If mEmissaoGeral = 0 Then
                    vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
                    vSQL = vSQL & " AND Competencia >= %" & mPerInicial & " AND Competencia <=%" & mPerFinal
                Else
                    vSQL = vSQL & " Competencia >= %" & mPerInicial & " AND Competencia <=%" & mPerFinal
                End If

                With CR77Lib.oSQL
                    If .CR_Traduz(vSQL, False) Then
                        vMSet = mCnx.Execute(.CR_SQLGerado, , 0)
                    Else
                        Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Gritério de Geração", 0)
                        GoTo Rotina_Sai
                    End If
                End With

                vQtd = 0
                Do While vMSet.EOF = False
                    vQtd = vQtd + 1
                    mAgrupLotac = vMSet.Fields("AgrupLotac").Value
                    vMSet.MoveNext()
                Loop

                ' Two or more distinct AgrupLotac values end the check with False and mAgrupLotac
                ' 9, and SubDivisao is never queried.
                If vQtd > 1 Then
                    CritGeracao = False
                    mAgrupLotac = 9
                Else
                    ' Reached only when Quebra is 2 and AgrupLotac holds at most one value.
                    vSQL = "SELECT DISTINCT SubDivisao FROM HEADCOUNTCOMP"

                    vSQL = vSQL & " WHERE "
                    If mEmissaoGeral = 0 Then
                        vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
                        vSQL = vSQL & " AND Competencia >= %" & mPerInicial & " AND Competencia <=%" & mPerFinal
                    Else
                        vSQL = vSQL & " Competencia >= %" & mPerInicial & " AND Competencia <=%" & mPerFinal
                    End If

                    With CR77Lib.oSQL
                        If .CR_Traduz(vSQL, False) Then
                            vMSet = mCnx.Execute(.CR_SQLGerado, , 0)
                        Else
                            Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Gritério de Geração", 0)
                            GoTo Rotina_Sai
                        End If
                    End With

                    vQtd = 0
                    Do While vMSet.EOF = False
                        vQtd = vQtd + 1
                        mSubDivisao = vMSet.Fields("SubDivisao").Value
                        vMSet.MoveNext()
                    Loop

                    ' True here means all three settings are uniform across the range.
                    If vQtd > 1 Then
                        CritGeracao = False
                        mSubDivisao = 9
                    Else
                        CritGeracao = True
                    End If

                End If

            End If
        End If

' Both the translation-failure path and the error handler arrive here. On those paths the function
' result was never assigned, so it returns False.
Rotina_Sai:
        vMSet = Nothing
        Exit Function

Rotina_Erro:
        ' After the message, Resume continues at Rotina_Sai so that the recordset reference is
        ' still released.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Gritério de Geração", 0)
        Resume Rotina_Sai

    End Function

    ''' <summary>
    ''' Deletes every row whose Competencia equals mCompetencia, across all companies, because the
    ''' WHERE clause has no CodEmpresa filter. Sets Retorno to 0 on success and to 2 on a
    ''' translation failure or a runtime error.
    ''' </summary>
    Sub ExcluiGeral()
        '*******************************************************************************************
        'Objetivo   : Exclui Competencia para JobLog
        '*******************************************************************************************

        ' ---------------------------
        ' Exclusao da Competencia
        ' ---------------------------
        On Error GoTo Rotina_Erro

        Dim vSQL As String

        vSQL = "DELETE FROM HEADCOUNTCOMP"

        vSQL = vSQL & " WHERE Competencia = %" & mCompetencia

        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                ' Runs without first checking mCnx. A Nothing connection raises an error here,
                ' which the handler reports and turns into Retorno 2.
                mCnx.Execute(.CR_SQLGerado)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With
        mRetorno = 0
        Exit Sub

Rotina_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mRetorno = 2
    End Sub

    Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal value As Short)
            mNroFilial = value
        End Set
    End Property

    Property Quebra() As Short
        Get
            Quebra = mQuebra
        End Get
        Set(ByVal value As Short)
            mQuebra = value
        End Set
    End Property

    Property AgrupLotac() As Short
        Get
            AgrupLotac = mAgrupLotac
        End Get
        Set(ByVal value As Short)
            mAgrupLotac = value
        End Set
    End Property

    Property SubDivisao() As Short
        Get
            SubDivisao = mSubDivisao
        End Get
        Set(ByVal value As Short)
            mSubDivisao = value
        End Set
    End Property

    Property CodLotacao() As String
        Get
            CodLotacao = mCodLotacao
        End Get
        Set(ByVal value As String)
            mCodLotacao = value
        End Set
    End Property

    WriteOnly Property PerInicial() As Integer
        Set(ByVal value As Integer)
            mPerInicial = value
        End Set
    End Property

    WriteOnly Property PerFinal() As Integer
        Set(ByVal value As Integer)
            mPerFinal = value
        End Set
    End Property

    Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal value As Integer)
            mCodPessoa = value
        End Set
    End Property

    Property Competencia() As Integer
        Get
            Competencia = mCompetencia
        End Get
        Set(ByVal value As Integer)
            mCompetencia = value
        End Set
    End Property

    Property QtdAtivos() As Integer
        Get
            QtdAtivos = mQtdAtivos
        End Get
        Set(ByVal value As Integer)
            mQtdAtivos = value
        End Set
    End Property

    Property QtdAfastados() As Integer
        Get
            QtdAfastados = mQtdAfastados
        End Get
        Set(ByVal value As Integer)
            mQtdAfastados = value
        End Set
    End Property

    Property QtdAdmitidos() As Integer
        Get
            QtdAdmitidos = mQtdAdmitidos
        End Get
        Set(ByVal value As Integer)
            mQtdAdmitidos = value
        End Set
    End Property

    Property QtdDemitidos() As Integer
        Get
            QtdDemitidos = mQtdDemitidos
        End Get
        Set(ByVal value As Integer)
            mQtdDemitidos = value
        End Set
    End Property

    Property QtdEspontanea() As Integer
        Get
            QtdEspontanea = mQtdEspontanea
        End Get
        Set(ByVal value As Integer)
            mQtdEspontanea = value
        End Set
    End Property

    ''' <summary>
    ''' After the setter runs, mCnx refers to the connection object the caller passed in, and
    ''' mTotalSet is set to True.
    ''' </summary>
    Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal value As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = value
            mTotalSet = True
        End Set
    End Property

    ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
        End Get
    End Property

    WriteOnly Property TotalSet() As Boolean
        Set(ByVal value As Boolean)
            mTotalSet = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning any value other than -1 here lets the query methods pass their database-type
    ''' precondition.
    ''' </summary>
    WriteOnly Property BDClasse() As Short
        Set(ByVal value As Short)
            mTipoBanco = value
        End Set
    End Property

    WriteOnly Property OrdemSet() As Short
        Set(ByVal value As Short)
            mOrdemSet = value
        End Set
    End Property

    ''' <summary>
    ''' Opens a recordset of the rows that match the key columns and all five counts, then loads the
    ''' first match into the fields. Competencia is not part of this filter, so matching rows can
    ''' come from any period. LeProximo continues the walk from that first row.
    ''' </summary>
    Sub MontaSet()
        '*******************************************************************************************
        'Objetivo   : Monta Recordset com Chave Primaria
        '*******************************************************************************************

        ' ---------------------------
        ' Verifica parametros
        ' ---------------------------
        On Error GoTo Rotina_Erro

        Dim vSQL As String
        vSQL = ""

        If mCnx Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mRetorno = 2
            Exit Sub
        End If

        If mTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
            mRetorno = 2
            Exit Sub
        End If

        ' Any recordset left open by an earlier call is closed before it is replaced, so only one
        ' recordset stays open per instance.
        If Not mDset Is Nothing AndAlso mDset.State <> ADODB.ObjectStateEnum.adStateClosed Then mDset.Close()
        mDset = Nothing
        mDset = New ADODB.Recordset

        ' ---------------------------------------------------
        ' Monta Instrucao SQL para selecionar os dados
        ' ---------------------------------------------------
        vSQL = "SELECT * FROM HEADCOUNTCOMP"

        vSQL = vSQL & " WHERE "
        ' The count fields must already hold the wanted values, because each one becomes an
        ' equality condition. For example, QtdAtivos 0 matches only rows whose stored QtdAtivos is
        ' 0.
        vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
        vSQL = vSQL & " AND NroFilial = %" & mNroFilial
        vSQL = vSQL & " AND CodLotacao =$[" & mCodLotacao & "]"
        vSQL = vSQL & " AND CodPessoa = %" & mCodPessoa
        vSQL = vSQL & " AND QtdAtivos = %" & mQtdAtivos
        vSQL = vSQL & " AND QtdAfastados = %" & mQtdAfastados
        vSQL = vSQL & " AND QtdAdmitidos = %" & mQtdAdmitidos
        vSQL = vSQL & " AND QtdDemitidos = %" & mQtdDemitidos
        vSQL = vSQL & " AND QtdEspontanea = %" & mQtdEspontanea

        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With

        ' An empty result gives Retorno 1 and leaves the fields unchanged. Otherwise sMoveDados
        ' overwrites them and sets Retorno to 0 or 2.
        If mDset.EOF = True Then
            mRetorno = 1
        Else
            Call sMoveDados()
        End If
        Exit Sub

Rotina_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Looks up the row by its full key (company, period, branch, location, person) and records
    ''' whether it exists. Salva depends on that record, so BuscaChave must run, with the same key,
    ''' before every Salva.
    ''' </summary>
    Function BuscaChave() As Boolean
        '*******************************************************************************************
        'Objetivo   : Busca Chave Primaria / Competencia
        '*******************************************************************************************

        ' ---------------------------
        ' Monta Chave Primaria
        ' ---------------------------
        On Error GoTo Rotina_Erro

        Dim vSQL As String
        vSQL = ""

        ' Both flags are cleared first, so an early exit or a failure leaves Salva blocked instead
        ' of acting on an older lookup.
        mBuscaChave = False
        BuscaChave = False

        If mCnx Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
            Exit Function
        End If

        If mTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
            Exit Function
        End If

        ' ---------------------------
        ' Monta instrução SQL
        ' ---------------------------
        vSQL = "SELECT * FROM HEADCOUNTCOMP"

        vSQL = vSQL & " WHERE "
        vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
        vSQL = vSQL & " AND Competencia = %" & mCompetencia
        vSQL = vSQL & " AND NroFilial = %" & mNroFilial
        vSQL = vSQL & " AND CodLotacao =$[" & mCodLotacao & "]"
        vSQL = vSQL & " AND CodPessoa = %" & mCodPessoa

        Dim vMSet As ADODB.Recordset
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                vMSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: BuscaChave", 0)
                GoTo Rotina_Sai
            End If
        End With

        ' ---------------------------
        ' Verifica Exist
        ' ---------------------------
        If vMSet.EOF Then
            ' Whether the row exists decides between INSERT and UPDATE in Salva.
            mChaveExiste = False
            BuscaChave = False
        Else
            mChaveExiste = True
            BuscaChave = True
        End If
        ' Reached only after the query has run, whether or not a row was found.
        mBuscaChave = True

Rotina_Sai:
        ' vMSet stays Nothing when translation fails, so the guard avoids calling Close on a
        ' missing object.
        If Not vMSet Is Nothing AndAlso vMSet.State <> ADODB.ObjectStateEnum.adStateClosed Then vMSet.Close()
        vMSet = Nothing
        Exit Function

Rotina_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
        mBuscaChave = False
        BuscaChave = False
        Resume Rotina_Sai
    End Function

    ''' <summary>
    ''' Inserts a new row when BuscaChave found none; otherwise it updates one chosen count column
    ''' plus the three settings. Sets Retorno to 0 on success and 2 on failure.
    ''' </summary>
    Sub Salva()
        '*******************************************************************************************
        'Objetivo   : Gravar dados
        '*******************************************************************************************

        ' ---------------------------
        ' Grava
        ' ---------------------------
        On Error GoTo Rotina_Erro

        Dim vSQL As String
        vSQL = ""

        ' Without a completed BuscaChave the existence flag has no meaning, so the method reports
        ' an error and stops.
        If mBuscaChave = False Then
            Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mRetorno = 2
            Exit Sub
        End If

        Dim vInsert As Short

        If mChaveExiste = False Then
            vInsert = 1
        Else
            vInsert = 0
        End If

        ' ---------------------------
        ' Atualizacao/Insercao
        ' ---------------------------
Rotina_Executa:
        ' The error handler can jump back to this label, and the statement is then rebuilt from
        ' the current field values before being run again.
        If vInsert = 1 Then
            '-----------------------------------------------
            ' Inserção de dados
            '-----------------------------------------------
            vSQL = "INSERT INTO HEADCOUNTCOMP("
            vSQL = vSQL & "CodEmpresa,"
            vSQL = vSQL & "Competencia,"
            vSQL = vSQL & "NroFilial,"
            vSQL = vSQL & "CodLotacao,"
            vSQL = vSQL & "CodPessoa,"
            vSQL = vSQL & "QtdAtivos,"
            vSQL = vSQL & "QtdAfastados,"
            vSQL = vSQL & "QtdAdmitidos,"
            vSQL = vSQL & "QtdDemitidos,"
            vSQL = vSQL & "QtdEspontanea,"
            vSQL = vSQL & "Quebra,"
            vSQL = vSQL & "AgrupLotac,"
            vSQL = vSQL & "SubDivisao)"
            vSQL = vSQL & " VALUES ("
            ' The INSERT writes every field, including all five counts. Counts the caller never
            ' set go in as 0, because that is the default value of Integer fields.
            vSQL = vSQL & "$[" & mCodEmpresa & "],"
            vSQL = vSQL & "%" & mCompetencia & ","
            vSQL = vSQL & "%" & mNroFilial & ","
            vSQL = vSQL & "$[" & mCodLotacao & "],"
            vSQL = vSQL & "%" & mCodPessoa & ","
            vSQL = vSQL & "%" & mQtdAtivos & ","
            vSQL = vSQL & "%" & mQtdAfastados & ","
            vSQL = vSQL & "%" & mQtdAdmitidos & ","
            vSQL = vSQL & "%" & mQtdDemitidos & ","
            vSQL = vSQL & "%" & mQtdEspontanea & ","
            vSQL = vSQL & "%" & mQuebra & ","
            vSQL = vSQL & "%" & mAgrupLotac & ","
            vSQL = vSQL & "%" & mSubDivisao & ")"
        Else
            '-----------------------------------------------
            ' Atualizacao dos dados
            '-----------------------------------------------
            vSQL = "UPDATE HEADCOUNTCOMP SET "
            ' Example: mTpAtl 3 with QtdAdmitidos 12, Quebra 1, AgrupLotac 0 and SubDivisao 0
            ' produces SET QtdAdmitidos = %12, Quebra = %1, AgrupLotac = %0, SubDivisao = %0. The
            ' other four count columns keep their stored values.
            If mTpAtl = 1 Then
                vSQL = vSQL & "QtdAtivos = %" & mQtdAtivos
            ElseIf mTpAtl = 2 Then
                vSQL = vSQL & "QtdAfastados = %" & mQtdAfastados
            ElseIf mTpAtl = 3 Then
                vSQL = vSQL & "QtdAdmitidos = %" & mQtdAdmitidos
            ElseIf mTpAtl = 4 Then
                vSQL = vSQL & "QtdDemitidos = %" & mQtdDemitidos
            ElseIf mTpAtl = 5 Then
                vSQL = vSQL & "QtdEspontanea = %" & mQtdEspontanea
            End If
            vSQL = vSQL & ", Quebra = %" & mQuebra
            vSQL = vSQL & ", AgrupLotac = %" & mAgrupLotac
            vSQL = vSQL & ", SubDivisao = %" & mSubDivisao

            ' Uses the same five key columns as BuscaChave, so it targets the row that lookup
            ' found.
            vSQL = vSQL & " WHERE "
            vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
            vSQL = vSQL & " AND Competencia = %" & mCompetencia
            vSQL = vSQL & " AND NroFilial = %" & mNroFilial
            vSQL = vSQL & " AND CodLotacao =$[" & mCodLotacao & "]"
            vSQL = vSQL & " AND CodPessoa = %" & mCodPessoa
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Salva", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With
        mRetorno = 0

Rotina_Sai:
        Exit Sub

Rotina_Erro:
        ' If the error display returns 4, execution resumes at Rotina_Executa and the statement
        ' runs again. Any other return value sets Retorno to 2 and exits.
        Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
            Case 4
                Resume Rotina_Executa
        End Select
        mRetorno = 2
        Resume Rotina_Sai
    End Sub

    WriteOnly Property TpAtl() As Short
        Set(ByVal value As Short)
            mTpAtl = value
        End Set
    End Property

    WriteOnly Property EmissaoGeral() As Short
        Set(ByVal value As Short)
            mEmissaoGeral = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the key columns and the five counts from the current recordset row into the fields,
    ''' replacing a DBNull with "" for text or 0 for numbers. Quebra, AgrupLotac and SubDivisao are
    ''' not read, so those fields keep their earlier values.
    ''' </summary>
    Private Sub sMoveDados()
        '*******************************************************************************************
        'Objetivo   : Move dados do Recordset para as variaveis internas da classe
        '*******************************************************************************************

        On Error GoTo Rotina_Erro

        ' Both guards return 1, so callers see a missing or exhausted recordset the same way they
        ' see an empty query result.
        If mDset Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If

        If mDset.EOF Then
            mRetorno = 1
            Exit Sub
        End If

        ' ---------------------------
        ' Dados
        ' ---------------------------
        If IsDBNull(mDset.Fields("CodEmpresa").Value) Then
            mCodEmpresa = ""
        Else
            ' Option Strict Off allows the field Value to be converted implicitly to each field's
            ' declared type. A value that does not fit that type raises an error, which the
            ' handler turns into Retorno 2.
            mCodEmpresa = mDset.Fields("CodEmpresa").Value
        End If

        If IsDBNull(mDset.Fields("Competencia").Value) Then
            mCompetencia = 0
        Else
            mCompetencia = mDset.Fields("Competencia").Value
        End If

        If IsDBNull(mDset.Fields("NroFilial").Value) Then
            mNroFilial = 0
        Else
            mNroFilial = mDset.Fields("NroFilial").Value
        End If

        If IsDBNull(mDset.Fields("CodLotacao").Value) Then
            mCodLotacao = ""
        Else
            mCodLotacao = mDset.Fields("CodLotacao").Value
        End If

        If IsDBNull(mDset.Fields("CodPessoa").Value) Then
            mCodPessoa = 0
        Else
            mCodPessoa = mDset.Fields("CodPessoa").Value
        End If

        If IsDBNull(mDset.Fields("QtdAtivos").Value) Then
            mQtdAtivos = 0
        Else
            mQtdAtivos = mDset.Fields("QtdAtivos").Value
        End If

        If IsDBNull(mDset.Fields("QtdAfastados").Value) Then
            mQtdAfastados = 0
        Else
            mQtdAfastados = mDset.Fields("QtdAfastados").Value
        End If

        If IsDBNull(mDset.Fields("QtdAdmitidos").Value) Then
            mQtdAdmitidos = 0
        Else
            mQtdAdmitidos = mDset.Fields("QtdAdmitidos").Value
        End If

        If IsDBNull(mDset.Fields("QtdDemitidos").Value) Then
            mQtdDemitidos = 0
        Else
            mQtdDemitidos = mDset.Fields("QtdDemitidos").Value
        End If

        If IsDBNull(mDset.Fields("QtdEspontanea").Value) Then
            mQtdEspontanea = 0
        Else
            mQtdEspontanea = mDset.Fields("QtdEspontanea").Value
        End If

        mRetorno = 0
        Exit Sub

Rotina_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes all rows for mCompetencia within mCodEmpresa, across every branch, location and
    ''' person. Sets Retorno to 0 on success and 2 on failure.
    ''' </summary>
    Sub Exclui()
        '*******************************************************************************************
        'Objetivo   : Excluir dados da Competencia
        '*******************************************************************************************

        ' ---------------------------
        ' Exclui
        ' ---------------------------
        On Error GoTo Rotina_Erro

        Dim vSQL As String
        vSQL = ""

        vSQL = "DELETE FROM HEADCOUNTCOMP"

        vSQL = vSQL & " WHERE "
        vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
        vSQL = vSQL & " AND Competencia = %" & mCompetencia

        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With
        mRetorno = 0
        Exit Sub

Rotina_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Advances the recordset opened by MontaSet and loads the next row. Retorno 1 signals the end
    ''' of the rows or a missing recordset. Because of On Error Resume Next, any error raised by
    ''' MoveNext or the EOF test is skipped and execution continues with the next statement.
    ''' </summary>
    Sub LeProximo()

        On Error Resume Next

        If mDset Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If

        mDset.MoveNext()

        If mDset.EOF Then
            mRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults that the precondition checks rely on: no connection, no recordset,
    ''' database type -1, and empty text keys.
    ''' </summary>
    Private Sub Class_Initialize_VB6()
        ' -------------------------------
        ' Defaults da Classe
        ' -------------------------------
        mChaveExiste = False
        mBuscaChave = False
        mCnx = Nothing
        mDset = Nothing
        mTipoBanco = -1

        mCodEmpresa = ""
        mCodLotacao = ""
    End Sub

    ''' <summary>
    ''' Runs the defaults at construction, so every instance starts with both BuscaChave flags
    ''' False.
    ''' </summary>
    Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes sure a failed Close does not prevent both references from being
    ''' released.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not mDset Is Nothing AndAlso mDset.State <> ADODB.ObjectStateEnum.adStateClosed Then mDset.Close()
        mDset = Nothing
        mCnx = Nothing
    End Sub

    ''' <summary>
    ''' Runs the cleanup through the overridable overload with disposing set to True.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose

        Me.Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

    ''' <summary>
    ''' The disposing argument is not checked; Class_Terminate_VB6 runs whatever its value.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)

        ' Dispose closes the recordset and drops this object's references to it and the connection.
        Me.Class_Terminate_VB6()

    End Sub

End Class
