''' <summary>
''' Holds one RESUMO_SALARIAL row and reads, writes and deletes it through an ADODB connection. The
''' row is keyed by company, branch, lotação and pessoa, and carries five value/quantity pairs.
''' Callers set BDConexao and BDClasse, fill the key properties, then call BuscaChave, which records
''' whether a row with that key exists; Salva uses that result to choose between INSERT and UPDATE.
''' Every statement is built with $[...], % and # markers and handed to CR77Lib.oSQL.CR_Traduz, and
''' the text in CR_SQLGerado is what actually runs. Outcomes are reported through Retorno as 0 for
''' success, 1 for no row and 2 for failure, and errors are shown via CR77Lib.oErr.CR_ExibeErros.
''' </summary>
Friend Class o76RsmSalar
    Implements IDisposable
    Const ctObj = "o76RsmSalar"

    '-- Variaveis inerentes a propriedade da classe
    Private mChaveExiste As Boolean = False
    ''' <summary>
    ''' True only after BuscaChave ran its query without error; Salva refuses to run while this is
    ''' False.
    ''' </summary>
    Private mBuscaChave As Boolean = False
    Private mCnx As ADODB.Connection = Nothing
    Private mDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Result code exposed by Retorno: 0 on success, 1 when there is no recordset or it is past its
    ''' last row, 2 on failure.
    ''' </summary>
    Private mRetorno As Short
    Private mTotalSet As Boolean
    Private mOrdemSet As Short
    ''' <summary>
    ''' -1 means BDClasse has not been assigned yet; BuscaChave stops with an error while it holds
    ''' that value.
    ''' </summary>
    Private mTipoBanco As Short = -1

    Private mcrsCodEmpresa As String = ""
    Private mcrsNroFilial As Short
    Private mcrsCodLotacao As String = ""
    Private mcrsCodPessoa As Integer
    Private mcrsVlrMesAnt As Double
    Private mcrsVlrAdmissao As Double
    Private mcrsVlrDemissao As Double
    Private mcrsVlrPromocao As Double
    Private mcrsVlrAltSalar As Double
    Private mcrsQtdMesAnt As Integer
    Private mcrsQtdAdmissao As Integer
    Private mcrsQtdDemissao As Integer
    Private mcrsQtdPromocao As Integer
    Private mcrsQtdAltSalar As Integer
    ''' <summary>
    ''' Chooses which single value/quantity pair an UPDATE in Salva writes, from 1 (MesAnt) through
    ''' 5 (AltSalar).
    ''' </summary>
    Private mTpAtl As Short
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mcrsCodEmpresa
        End Get
        Set(ByVal vNewValue As String)
            mcrsCodEmpresa = vNewValue
        End Set
    End Property

    Public WriteOnly Property TpAtl() As Short
        Set(ByVal vNewValue As Short)
            mTpAtl = vNewValue
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mcrsNroFilial
        End Get
        Set(ByVal vNewValue As Short)
            mcrsNroFilial = vNewValue
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mcrsCodLotacao
        End Get
        Set(ByVal vNewValue As String)
            mcrsCodLotacao = vNewValue
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mcrsCodPessoa
        End Get
        Set(ByVal vNewValue As Integer)
            mcrsCodPessoa = vNewValue
        End Set
    End Property

    Public Property VlrMesAnt() As Double
        Get
            VlrMesAnt = mcrsVlrMesAnt
        End Get
        Set(ByVal vNewValue As Double)
            mcrsVlrMesAnt = vNewValue
        End Set
    End Property

    Public Property VlrAdmissao() As Double
        Get
            VlrAdmissao = mcrsVlrAdmissao
        End Get
        Set(ByVal vNewValue As Double)
            mcrsVlrAdmissao = vNewValue
        End Set
    End Property

    Public Property VlrDemissao() As Double
        Get
            VlrDemissao = mcrsVlrDemissao
        End Get
        Set(ByVal vNewValue As Double)
            mcrsVlrDemissao = vNewValue
        End Set
    End Property

    Public Property VlrPromocao() As Double
        Get
            VlrPromocao = mcrsVlrPromocao
        End Get
        Set(ByVal vNewValue As Double)
            mcrsVlrPromocao = vNewValue
        End Set
    End Property

    Public Property VlrAltSalar() As Double
        Get
            VlrAltSalar = mcrsVlrAltSalar
        End Get
        Set(ByVal vNewValue As Double)
            mcrsVlrAltSalar = vNewValue
        End Set
    End Property

    Public Property QtdMesAnt() As Integer
        Get
            QtdMesAnt = mcrsQtdMesAnt
        End Get
        Set(ByVal vNewValue As Integer)
            mcrsQtdMesAnt = vNewValue
        End Set
    End Property

    Public Property QtdAdmissao() As Integer
        Get
            QtdAdmissao = mcrsQtdAdmissao
        End Get
        Set(ByVal vNewValue As Integer)
            mcrsQtdAdmissao = vNewValue
        End Set
    End Property

    Public Property QtdDemissao() As Integer
        Get
            QtdDemissao = mcrsQtdDemissao
        End Get
        Set(ByVal vNewValue As Integer)
            mcrsQtdDemissao = vNewValue
        End Set
    End Property

    Public Property QtdPromocao() As Integer
        Get
            QtdPromocao = mcrsQtdPromocao
        End Get
        Set(ByVal vNewValue As Integer)
            mcrsQtdPromocao = vNewValue
        End Set
    End Property

    Public Property QtdAltSalar() As Integer
        Get
            QtdAltSalar = mcrsQtdAltSalar
        End Get
        Set(ByVal vNewValue As Integer)
            mcrsQtdAltSalar = vNewValue
        End Set
    End Property

    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal vNewValue As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = vNewValue
            ' Assigning a connection also marks mTotalSet True; a later TotalSet assignment can
            ' change it.
            mTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
        End Get
    End Property

    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal vNewValue As Boolean)
            mTotalSet = vNewValue
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal vNewValue As Short)
            mTipoBanco = vNewValue
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal vNewValue As Short)
            mOrdemSet = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Checks whether a row with the current four key fields exists. Both preconditions, a
    ''' connection and a BDClasse value, are checked before any SQL is built. Failing either shows
    ''' an error and leaves mBuscaChave False, which keeps Salva blocked.
    ''' </summary>
    Public Function BuscaChave() As Boolean
        On Error GoTo Err_

        Dim wSql As String = ""

        ' Clearing the flag first means any early exit or error leaves Salva blocked until a later
        ' search completes.
        mBuscaChave = False
        BuscaChave = False
        If mCnx Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: " & "BuscaChave", 1)
            BuscaChave = False
            Exit Function
        End If
        If mTipoBanco = -1 Then
            CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: " & "BuscaChave", 1)
            BuscaChave = False
            Exit Function
        End If

        wSql = "SELECT * FROM RESUMO_SALARIAL"
        wSql = wSql & " WHERE "
        ' String keys go inside $[...] and numeric keys follow %. For example, company 01 and
        ' branch 2 give crsCodEmpresa =$[01] AND crsNroFilial = %2 in the text handed to
        ' CR_Traduz.
        wSql = wSql & " crsCodEmpresa =$[" & mcrsCodEmpresa & "]"
        wSql = wSql & " AND crsNroFilial = %" & mcrsNroFilial
        wSql = wSql & " AND crsCodLotacao =$[" & mcrsCodLotacao & "]"
        wSql = wSql & " AND crsCodPessoa = %" & mcrsCodPessoa

        Dim dset As ADODB.Recordset
        Dim cSQL As CRSql80.CRSql = CR77Lib.oSQL
        ' If CR_Traduz returns False, its message and generated text are shown and control jumps
        ' to cleanup, leaving both existence flags untouched.
        If cSQL.CR_Traduz(wSql) Then
            dset = mCnx.Execute(cSQL.CR_SQLGerado, , 0)
        Else
            CR77Lib.oErr.CR_ExibeErros(1019, cSQL.CR_MsgErro & vbCrLf & cSQL.CR_SQLGerado, 16, "Método: " & "BuscaChave", 0)
            GoTo Fim_
        End If
        cSQL = Nothing

        ' Only EOF is tested, so any key that matches one or more rows counts as existing.
        If dset.EOF Then
            mChaveExiste = False
            BuscaChave = False
        Else
            mChaveExiste = True
            BuscaChave = True
        End If
        mBuscaChave = True

        BuscaChave = True
Fim_:
        ' Cleanup runs on both the normal and the error path, because the handler resumes here;
        ' the recordset is closed only when it is still open.
        If Not dset Is Nothing AndAlso dset.State = ADODB.ObjectStateEnum.adStateOpen Then dset.Close()
        dset = Nothing
        Exit Function
Err_:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: " & "BuscaChave", 0)
        mBuscaChave = False
        BuscaChave = False
        Resume Fim_

    End Function

    ''' <summary>
    ''' Writes the current field values to RESUMO_SALARIAL. BuscaChave must first have completed for
    ''' the same key; otherwise an error is shown and Retorno becomes 2.
    ''' </summary>
    Public Sub Salva()
        On Error GoTo Err_

        Dim wSql As String = ""
        Dim wSalva As Short
        Dim cSQL As CRSql80.CRSql

        If Not mBuscaChave Then
            CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: " & "Salva", 1)
            mRetorno = 2
            Exit Sub
        End If

        ' wSalva 1 means INSERT and 0 means UPDATE, taken from the last BuscaChave result rather
        ' than a fresh query.
        If mChaveExiste = False Then
            wSalva = 1
        Else
            wSalva = 0
        End If
' Retry point: the error handler resumes here to rebuild and re-run the statement from the current
' field values.
Tenta_de_novo:
        ' The INSERT writes all fourteen columns, so every value and quantity is stored, not only
        ' the pair selected by TpAtl.
        If wSalva = 1 Then
            wSql = "INSERT INTO RESUMO_SALARIAL("
            wSql = wSql & "crsCodEmpresa,"
            wSql = wSql & "crsNroFilial,"
            wSql = wSql & "crsCodLotacao,"
            wSql = wSql & "crsCodPessoa,"
            wSql = wSql & "crsVlrMesAnt,"
            wSql = wSql & "crsVlrAdmissao,"
            wSql = wSql & "crsVlrDemissao,"
            wSql = wSql & "crsVlrPromocao,"
            wSql = wSql & "crsVlrAltSalar,"
            wSql = wSql & "crsQtdMesAnt,"
            wSql = wSql & "crsQtdAdmissao,"
            wSql = wSql & "crsQtdDemissao,"
            wSql = wSql & "crsQtdPromocao,"
            wSql = wSql & "crsQtdAltSalar)"
            wSql = wSql & " VALUES ("

            wSql = wSql & "$[" & mcrsCodEmpresa & "],"
            wSql = wSql & "%" & mcrsNroFilial & ","
            wSql = wSql & "$[" & mcrsCodLotacao & "],"
            wSql = wSql & "%" & mcrsCodPessoa & ","
            ' Double values follow the # marker, while Short and Integer values follow %.
            wSql = wSql & "#" & mcrsVlrMesAnt & ","
            wSql = wSql & "#" & mcrsVlrAdmissao & ","
            wSql = wSql & "#" & mcrsVlrDemissao & ","
            wSql = wSql & "#" & mcrsVlrPromocao & ","
            wSql = wSql & "#" & mcrsVlrAltSalar & ","
            wSql = wSql & "%" & mcrsQtdMesAnt & ","
            wSql = wSql & "%" & mcrsQtdAdmissao & ","
            wSql = wSql & "%" & mcrsQtdDemissao & ","
            wSql = wSql & "%" & mcrsQtdPromocao & ","
            wSql = wSql & "%" & mcrsQtdAltSalar & ")"
        Else
            wSql = "UPDATE RESUMO_SALARIAL SET "

            ' Example: with TpAtl = 4 the statement becomes UPDATE RESUMO_SALARIAL SET
            ' crsVlrPromocao = #value, crsQtdPromocao = %count WHERE ..., leaving the other four
            ' pairs in the table unchanged.
            If mTpAtl = 1 Then
                wSql = wSql & " crsVlrMesAnt = #" & mcrsVlrMesAnt
                wSql = wSql & ", crsQtdMesAnt = %" & mcrsQtdMesAnt
            ElseIf mTpAtl = 2 Then
                wSql = wSql & " crsVlrAdmissao = #" & mcrsVlrAdmissao
                wSql = wSql & ", crsQtdAdmissao = %" & mcrsQtdAdmissao
            ElseIf mTpAtl = 3 Then
                wSql = wSql & " crsVlrDemissao = #" & mcrsVlrDemissao
                wSql = wSql & ", crsQtdDemissao = %" & mcrsQtdDemissao
            ElseIf mTpAtl = 4 Then
                wSql = wSql & " crsVlrPromocao = #" & mcrsVlrPromocao
                wSql = wSql & ", crsQtdPromocao = %" & mcrsQtdPromocao
            ElseIf mTpAtl = 5 Then
                wSql = wSql & " crsVlrAltSalar = #" & mcrsVlrAltSalar
                wSql = wSql & ", crsQtdAltSalar = %" & mcrsQtdAltSalar
            End If


            ' The filter uses the same four key fields as BuscaChave, so the row updated is the
            ' one that search looked for.
            wSql = wSql & " WHERE "
            wSql = wSql & " crsCodEmpresa =$[" & mcrsCodEmpresa & "]"
            wSql = wSql & " AND crsNroFilial = %" & mcrsNroFilial
            wSql = wSql & " AND crsCodLotacao =$[" & mcrsCodLotacao & "]"
            wSql = wSql & " AND crsCodPessoa = %" & mcrsCodPessoa
        End If

        cSQL = CR77Lib.oSQL
        ' On a translation failure nothing is executed and Retorno becomes 2.
        If cSQL.CR_Traduz(wSql) Then
            mCnx.Execute(cSQL.CR_SQLGerado)
        Else
            CR77Lib.oErr.CR_ExibeErros(1019, cSQL.CR_MsgErro & vbCrLf & cSQL.CR_SQLGerado, 16, "Método: " & "Salva", 0)
            mRetorno = 2
            Exit Sub
        End If
        cSQL = Nothing

        ' Retorno becomes 0 only after Execute returns without raising an error.
        mRetorno = 0
Fim_:
        Exit Sub
Err_:
        ' When CR_ExibeErros returns 4, execution resumes at Tenta_de_novo and rebuilds the
        ' statement; any other return sets Retorno to 2 and leaves through Fim_.
        If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: " & "Salva", 0) = 4 Then
            Resume Tenta_de_novo
        End If
        mRetorno = 2
        Resume Fim_
    End Sub

    ''' <summary>
    ''' Copies the current row of mDset into the fields. NULL columns become "" for strings and 0
    ''' for numbers, and the five value columns pass through CR77Lib.oLib.CR_fFormataValor before
    ''' assignment. Retorno is 0 after a full copy, 1 with no recordset or at EOF, and 2 on any
    ''' error.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Err_

        ' Both checks return before any column is read, so the fields keep their previous values
        ' when there is no current row.
        If mDset Is Nothing Then mRetorno = 1 : Exit Sub
        If mDset.EOF Then mRetorno = 1 : Exit Sub

        If (IsDBNull(mDset!crsCodEmpresa.Value)) Then
            mcrsCodEmpresa = ""
        Else
            mcrsCodEmpresa = mDset!crsCodEmpresa.Value
        End If
        If (IsDBNull(mDset!crsNroFilial.Value)) Then
            mcrsNroFilial = 0
        Else
            mcrsNroFilial = mDset!crsNroFilial.Value
        End If
        If (IsDBNull(mDset!crsCodLotacao.Value)) Then
            mcrsCodLotacao = ""
        Else
            mcrsCodLotacao = mDset!crsCodLotacao.Value
        End If
        If (IsDBNull(mDset!crsCodPessoa.Value)) Then
            mcrsCodPessoa = 0
        Else
            mcrsCodPessoa = mDset!crsCodPessoa.Value
        End If
        If (IsDBNull(mDset!crsVlrMesAnt.Value)) Then
            mcrsVlrMesAnt = 0
        Else
            mcrsVlrMesAnt = CR77Lib.oLib.CR_fFormataValor(mDset!crsVlrMesAnt.Value)
        End If
        If (IsDBNull(mDset!crsVlrAdmissao.Value)) Then
            mcrsVlrAdmissao = 0
        Else
            mcrsVlrAdmissao = CR77Lib.oLib.CR_fFormataValor(mDset!crsVlrAdmissao.Value)
        End If
        If (IsDBNull(mDset!crsVlrDemissao.Value)) Then
            mcrsVlrDemissao = 0
        Else
            mcrsVlrDemissao = CR77Lib.oLib.CR_fFormataValor(mDset!crsVlrDemissao.Value)
        End If
        If (IsDBNull(mDset!crsVlrPromocao.Value)) Then
            mcrsVlrPromocao = 0
        Else
            mcrsVlrPromocao = CR77Lib.oLib.CR_fFormataValor(mDset!crsVlrPromocao.Value)
        End If
        If (IsDBNull(mDset!crsVlrAltSalar.Value)) Then
            mcrsVlrAltSalar = 0
        Else
            mcrsVlrAltSalar = CR77Lib.oLib.CR_fFormataValor(mDset!crsVlrAltSalar.Value)
        End If
        If (IsDBNull(mDset!crsQtdMesAnt.Value)) Then
            mcrsQtdMesAnt = 0
        Else
            mcrsQtdMesAnt = mDset!crsQtdMesAnt.Value
        End If
        If (IsDBNull(mDset!crsQtdAdmissao.Value)) Then
            mcrsQtdAdmissao = 0
        Else
            mcrsQtdAdmissao = mDset!crsQtdAdmissao.Value
        End If
        If (IsDBNull(mDset!crsQtdDemissao.Value)) Then
            mcrsQtdDemissao = 0
        Else
            mcrsQtdDemissao = mDset!crsQtdDemissao.Value
        End If
        If (IsDBNull(mDset!crsQtdPromocao.Value)) Then
            mcrsQtdPromocao = 0
        Else
            mcrsQtdPromocao = mDset!crsQtdPromocao.Value
        End If
        If (IsDBNull(mDset!crsQtdAltSalar.Value)) Then
            mcrsQtdAltSalar = 0
        Else
            mcrsQtdAltSalar = mDset!crsQtdAltSalar.Value
        End If

        mRetorno = 0
        Exit Sub
Err_:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: " & "MoveDados", 0)
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes every RESUMO_SALARIAL row for the current CodEmpresa; branch, lotação and pessoa are
    ''' not part of the filter. With no connection set, the call to Execute raises and the handler
    ''' sets Retorno to 2.
    ''' </summary>
    Public Sub Exclui()
        On Error GoTo Err_
        Dim wSql As String = ""

        wSql = "DELETE FROM RESUMO_SALARIAL"
        wSql = wSql & " WHERE "
        wSql = wSql & " crsCodEmpresa =$[" & mcrsCodEmpresa & "]"

        Dim cSQL As CRSql80.CRSql = CR77Lib.oSQL
        If cSQL.CR_Traduz(wSql) Then
            mCnx.Execute(cSQL.CR_SQLGerado)
        Else
            CR77Lib.oErr.CR_ExibeErros(1019, cSQL.CR_MsgErro & vbCrLf & cSQL.CR_SQLGerado, 16, "Método: " & "Exclui", 0)
            mRetorno = 2
            Exit Sub
        End If
        cSQL = Nothing

        mRetorno = 0

        Exit Sub
Err_:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: " & "Exclui", 0)
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes all rows of RESUMO_SALARIAL with no filter at all. Retorno is 0 on success and 2 on
    ''' a translation or execution failure.
    ''' </summary>
    Public Sub ExcluiGeral()
        On Error GoTo Err_
        Dim wSql As String = ""

        wSql = "DELETE FROM RESUMO_SALARIAL"
        Dim cSQL As CRSql80.CRSql = CR77Lib.oSQL
        If cSQL.CR_Traduz(wSql) Then
            mCnx.Execute(cSQL.CR_SQLGerado)
        Else
            CR77Lib.oErr.CR_ExibeErros(1019, cSQL.CR_MsgErro & vbCrLf & cSQL.CR_SQLGerado, 16, "Método: " & "ExcluiGeral", 0)
            mRetorno = 2
            Exit Sub
        End If
        cSQL = Nothing

        mRetorno = 0

        Exit Sub
Err_:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: " & "ExcluiGeral", 0)
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Advances mDset by one row and loads that row into the fields. Retorno becomes 1 when there
    ''' is no recordset or the move reaches EOF; otherwise sMoveDados sets it.
    ''' </summary>
    Public Sub LeProximo()
        ' With Resume Next, an error in MoveNext or in the EOF test does not stop the method;
        ' execution continues with the following statement.
        On Error Resume Next

        If mDset Is Nothing Then mRetorno = 1 : Exit Sub

        mDset.MoveNext()
        If mDset.EOF Then mRetorno = 1 : Exit Sub

        sMoveDados()

    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Drops the instance's references to the recordset and the connection, ignoring any error
    ''' raised while doing so.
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

    ''' <summary>
    ''' Calls the overridable Dispose(True) and then suppresses finalization, so cleanup runs
    ''' through one path.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not examined, so both the explicit and the finalizer-style calls run
    ''' the same cleanup.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
