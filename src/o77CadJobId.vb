' #Uso de Banco de Dados#
Imports VB = Microsoft.VisualBasic
Friend Class o77CadJobId
    Implements System.IDisposable

    Const ctObj As String = "o77CadJobId"

    ''' <summary>
    ''' Set by BuscaChave to whether a CES_JOBID row with the current CodigoJobId was found; Salva
    ''' uses it to choose between INSERT and UPDATE.
    ''' </summary>
    Private mChaveExiste As Boolean
    ''' <summary>
    ''' True only after BuscaChave has finished its query. Salva refuses to run (error 1024, Retorno
    ''' 2) while this is False. The constructor and every failing BuscaChave leave it False.
    ''' </summary>
    Private mBuscaChave As Boolean

    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' Recordset opened by MontaSet and walked by LeProximo; sMoveDados copies its current row into
    ''' the property fields.
    ''' </summary>
    Private mDset As ADODB.Recordset

    ''' <summary>
    ''' Outcome of the last MontaSet, Salva, Exclui, LeProximo or sMoveDados call: 0 means success,
    ''' 1 means no row or end of the set, and 2 means an error was reported through CR_ExibeErros.
    ''' </summary>
    Private mRetorno As Short
    ''' <summary>
    ''' When True, MontaSet reads the whole table ordered by CodigoJobId; when False, it reads only
    ''' the row whose key equals CodigoJobId.
    ''' </summary>
    Private mTotalSet As Boolean
    Private mOrdemSet As Short
    ''' <summary>
    ''' The constructor sets this to -1, and MontaSet and BuscaChave reject that value with error
    ''' 1020. BDClasse must therefore be assigned before either of them is called.
    ''' </summary>
    Private mTipoBanco As Short

    Private mCodigoJobId As Short
    Private mDescricao1 As String
    Private mDescricao2 As String
    Private mDescricao3 As String
    Private mDescricao4 As String
    Private mDescricao5 As String
    Private mDescricao6 As String
    Private mDenominacao As String
    ''' <summary>
    ''' MontaSet replaces this with a new empty Collection on each call; JobId returns whatever it
    ''' currently holds.
    ''' </summary>
    Private mJobId As VB.Collection

    Private mExtraHourControl As Short

    Public ReadOnly Property JobId() As VB.Collection
        Get
            JobId = mJobId

        End Get
    End Property

    Public Property CodigoJobId() As Short
        Get
            CodigoJobId = mCodigoJobId

        End Get
        Set(ByVal Value As Short)
            mCodigoJobId = Value

        End Set
    End Property

    Public Property Descricao1() As String
        Get
            Descricao1 = mDescricao1

        End Get
        Set(ByVal Value As String)
            mDescricao1 = Value

        End Set
    End Property

    Public Property Descricao2() As String
        Get
            Descricao2 = mDescricao2

        End Get
        Set(ByVal Value As String)
            mDescricao2 = Value

        End Set
    End Property

    Public Property Descricao3() As String
        Get
            Descricao3 = mDescricao3

        End Get
        Set(ByVal Value As String)
            mDescricao3 = Value

        End Set
    End Property


    Public Property Descricao4() As String
        Get
            Descricao4 = mDescricao4

        End Get
        Set(ByVal Value As String)
            mDescricao4 = Value

        End Set
    End Property

    Public Property Descricao5() As String
        Get
            Descricao5 = mDescricao5

        End Get
        Set(ByVal Value As String)
            mDescricao5 = Value

        End Set
    End Property

    Public Property Descricao6() As String
        Get
            Descricao6 = mDescricao6

        End Get
        Set(ByVal Value As String)
            mDescricao6 = Value

        End Set
    End Property

    Public Property Denominacao() As String
        Get
            Denominacao = mDenominacao

        End Get
        Set(ByVal Value As String)
            mDenominacao = Value

        End Set
    End Property



    Public Property ExtraHourControl() As Short
        Get
            ExtraHourControl = mExtraHourControl

        End Get
        Set(ByVal Value As Short)
            mExtraHourControl = Value

        End Set
    End Property

    '#AcessoPropriedades#
    Public Property BDConexao() As ADODB.Connection

        Get
            BDConexao = mCnx

        End Get
        Set(ByVal Value As ADODB.Connection)
            ' Assigning a connection also sets mTotalSet to True. A caller that wants a single-key
            ' MontaSet must set TotalSet = False after BDConexao, not before.
            mCnx = New ADODB.Connection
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
    ''' Opens the recordset and loads its first row into the properties, so a caller reads row one
    ''' straight away and calls LeProximo for each further row.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo TrataErro

        Dim lSQL As String = ""
        ' Both guards return with Retorno 2 before any query is built. A missing connection
        ' reports 1002 and a database type that was never set reports 1020.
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

        ' Any earlier recordset is closed and dropped, so LeProximo always walks the set from the latest
        ' call.
        If Not mDset Is Nothing AndAlso (mDset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then mDset.Close()
        mDset = Nothing
        mDset = New ADODB.Recordset
        mJobId = New Microsoft.VisualBasic.Collection

        lSQL = "SELECT * FROM CES_JOBID"
        ' Example: with TotalSet False and CodigoJobId 7, the text becomes "SELECT * FROM
        ' CES_JOBID WHERE  CodigoJobId = %7". The numeric value is prefixed with % and the text is
        ' handed to CR_Traduz.
        If Not mTotalSet Then
            lSQL = lSQL & " WHERE "
            lSQL = lSQL & " CodigoJobId = %" & mCodigoJobId
        Else
            lSQL = lSQL & " ORDER BY CodigoJobId ASC"
        End If

        With CR77Lib.oSQL
            ' CR_Traduz turns the marked-up text into CR_SQLGerado, which is what actually runs.
            ' If it returns False, its message and the generated text are shown with error 1019
            ' and nothing is executed.
            If .CR_Traduz(lSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With

        ' An empty result gives Retorno 1 and leaves the properties holding their previous values;
        ' otherwise sMoveDados fills them and sets Retorno.
        If mDset.EOF Then
            mRetorno = 1
        Else
            sMoveDados()
        End If
        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mRetorno = 2
        Exit Sub
    End Sub

    '#BuscaChave
    Public Function BuscaChave() As Boolean
        On Error GoTo TrataErro

        Dim lSQL As String = ""
        Dim rs As ADODB.Recordset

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


        lSQL = "SELECT * FROM CES_JOBID"
        lSQL = lSQL & " WHERE "
        lSQL = lSQL & " CodigoJobId = %" & mCodigoJobId

        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then
                ' This recordset is local and is closed at BuscaChave_Sai on every path, including
                ' the error path through Resume. The open mDset used by MontaSet and LeProximo is
                ' left alone.
                rs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: BuscaChave", 0)
                GoTo BuscaChave_Sai
            End If
        End With

        If rs.EOF Then
            mChaveExiste = False
            BuscaChave = False
        Else
            mChaveExiste = True
            BuscaChave = True
        End If
        ' This is reached only when the query ran, so Salva cannot act on a result from a failed
        ' lookup.
        mBuscaChave = True


BuscaChave_Sai:

        If Not rs Is Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
        rs = Nothing
        Exit Function

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
        mBuscaChave = False
        BuscaChave = False
        Resume BuscaChave_Sai

    End Function

    '#Salva
    Sub Salva(ByVal pModo As Short)
        On Error GoTo TrataErro

        Dim lSQL As String = ""
        Dim lModo As Short

        If Not mBuscaChave Then
            Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mRetorno = 2
            Exit Sub
        End If
        If Not mChaveExiste Then
            If pModo = 1 Then
                lModo = 1
            Else
                Call CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 0)
                mRetorno = 2
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                Call CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 0)
                mRetorno = 2
                Exit Sub
            Else
                lModo = 0
            End If
        End If

' The error handler can jump back here, so the statement is rebuilt from the current field values
' on each retry.
Salva_Monta:

        If lModo = 1 Then
            lSQL = "INSERT INTO CES_JOBID("
            lSQL = lSQL & "CodigoJobId,"
            lSQL = lSQL & "Descricao1,"
            lSQL = lSQL & "Descricao2,"
            lSQL = lSQL & "Descricao3,"
            lSQL = lSQL & "Descricao4,"
            lSQL = lSQL & "Descricao5,"
            lSQL = lSQL & "Descricao6,"
            lSQL = lSQL & "Denominacao,"
            lSQL = lSQL & "ExtraHourControl)"
            lSQL = lSQL & " VALUES ("

            ' Numeric columns are written with a % prefix and text columns wrapped in $[ ].
            ' CR_Traduz reads these markers to produce the final SQL.
            lSQL = lSQL & "%" & mCodigoJobId & ","
            lSQL = lSQL & "$[" & mDescricao1 & "],"
            lSQL = lSQL & "$[" & mDescricao2 & "],"
            lSQL = lSQL & "$[" & mDescricao3 & "],"
            lSQL = lSQL & "$[" & mDescricao4 & "],"
            lSQL = lSQL & "$[" & mDescricao5 & "],"
            lSQL = lSQL & "$[" & mDescricao6 & "],"
            lSQL = lSQL & "$[" & mDenominacao & "],"
            lSQL = lSQL & "%" & mExtraHourControl & ")"

        Else
            lSQL = "UPDATE CES_JOBID SET "
            lSQL = lSQL & "Descricao1 = $[" & mDescricao1 & "],"
            lSQL = lSQL & "Descricao2 = $[" & mDescricao2 & "],"
            lSQL = lSQL & "Descricao3 = $[" & mDescricao3 & "],"
            lSQL = lSQL & "Descricao4 = $[" & mDescricao4 & "],"
            lSQL = lSQL & "Descricao5 = $[" & mDescricao5 & "],"
            lSQL = lSQL & "Descricao6 = $[" & mDescricao6 & "],"
            lSQL = lSQL & "Denominacao =$[" & mDenominacao & "],"
            lSQL = lSQL & "ExtraHourControl = %" & mExtraHourControl

            lSQL = lSQL & " WHERE "
            ' The update matches on CodigoJobId and never changes that column, so the key stays
            ' fixed once the row exists.
            lSQL = lSQL & " CodigoJobId = %" & mCodigoJobId

        End If
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Salva", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With
        mRetorno = 0

Salva_Sai:

        Exit Sub

TrataErro:
        ' When CR_ExibeErros returns 4, the statement is rebuilt and executed again; any other
        ' return value ends with Retorno 2.
        If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0) = 4 Then
            Resume Salva_Monta
        End If
        mRetorno = 2
        Resume Salva_Sai
    End Sub

    ''' <summary>
    ''' Copies the row under the mDset cursor into the fields, reading each column by name. A DBNull
    ''' becomes 0 for numbers or "" for text, so the properties never hold DBNull. A missing
    ''' recordset or one at EOF gives Retorno 1 and leaves the fields unchanged.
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
        If IsDBNull(mDset.Fields("CodigoJobId").Value) Then mCodigoJobId = 0 Else mCodigoJobId = mDset.Fields("CodigoJobId").Value
        If IsDBNull(mDset.Fields("Descricao1").Value) Then mDescricao1 = "" Else mDescricao1 = mDset.Fields("Descricao1").Value
        If IsDBNull(mDset.Fields("Descricao2").Value) Then mDescricao2 = "" Else mDescricao2 = mDset.Fields("Descricao2").Value
        If IsDBNull(mDset.Fields("Descricao3").Value) Then mDescricao3 = "" Else mDescricao3 = mDset.Fields("Descricao3").Value
        If IsDBNull(mDset.Fields("Descricao4").Value) Then mDescricao4 = "" Else mDescricao4 = mDset.Fields("Descricao4").Value
        If IsDBNull(mDset.Fields("Descricao5").Value) Then mDescricao5 = "" Else mDescricao5 = mDset.Fields("Descricao5").Value
        If IsDBNull(mDset.Fields("Descricao6").Value) Then mDescricao6 = "" Else mDescricao6 = mDset.Fields("Descricao6").Value
        If IsDBNull(mDset.Fields("Denominacao").Value) Then mDenominacao = "" Else mDenominacao = mDset.Fields("Denominacao").Value

        If IsDBNull(mDset.Fields("ExtraHourControl").Value) Then mExtraHourControl = 0 Else mExtraHourControl = mDset.Fields("ExtraHourControl").Value

        mRetorno = 0
        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mRetorno = 2

    End Sub

    '#Exclui
    Public Sub Exclui()
        On Error GoTo TrataErro

        Dim lSQL As String = "DELETE FROM CES_JOBID"
        lSQL = lSQL & " WHERE "

        lSQL = lSQL & " CodigoJobId = %" & mCodigoJobId
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
                mRetorno = 2
                Exit Sub
            End If
        End With
        mRetorno = 0
        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mRetorno = 2
        Exit Sub
    End Sub

    '#LeProximo
    Public Sub LeProximo()
        On Error Resume Next

        If mDset Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If
        mDset.MoveNext()
        ' When the move passes the last row, Retorno becomes 1, which is the caller's signal to
        ' stop looping. The fields keep the values of the last row read.
        If mDset.EOF Then
            mRetorno = 1
            Exit Sub
        End If

        sMoveDados()

    End Sub

    Private Sub Class_Initialize_VB6()

    End Sub

    '## Dimensiona e encerratoda variavel utilizada
    Private Sub Class_Terminate_VB6()
        On Error Resume Next

        If Not mDset Is Nothing AndAlso (mDset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then mDset.Close()
        mDset = Nothing
        mCnx = Nothing
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Runs the same cleanup whether disposing is True or False.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Call Class_Terminate_VB6()
    End Sub

    '## Inicializa classe 
    Public Sub New()
        MyBase.New()
        mChaveExiste = False
        mBuscaChave = False
        mCnx = Nothing
        mDset = Nothing
        ' -1 marks the database type as not yet set until BDClasse is assigned.
        mTipoBanco = -1
        mDescricao1 = ""
        mDescricao2 = ""
        mDescricao3 = ""
        mDescricao4 = ""
        mDescricao5 = ""
        mDescricao6 = ""
        mDenominacao = ""
        Class_Initialize_VB6()
    End Sub

End Class
