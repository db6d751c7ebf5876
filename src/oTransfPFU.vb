''' <summary>
''' Loads, inserts and updates the PESSOA_FUNC row for one person code over an ADODB connection
''' supplied by the caller, and can rewrite that person's start-of-contract dates. The caller sets
''' BD and CodPessoa first, and sets TipoBanco before any date work. MontaSet runs the query and
''' keeps the recordset in mvarDset, and sMoveDados copies the current row into the fields behind
''' the properties; LeProximo moves on to the next row. Outcomes are reported through Retorno rather
''' than raised, and FechaSet or Dispose closes the held recordset.
''' </summary>
Friend Class oTransfPFU
    Implements IDisposable

    Dim mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Recordset opened by MontaSet and kept open so that LeProximo can move through it; closed
    ''' only by MontaSet itself, FechaSet or Dispose.
    ''' </summary>
    Dim mvarDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Outcome code read through Retorno: 0 success, 1 no row or end of rows, 2 error already
    ''' reported through CR_TrataErros, 15 or 45 from Salva. Methods do not clear it on entry, so
    ''' read it right after each call.
    ''' </summary>
    Dim mvarRetorno As Short
    ''' <summary>
    ''' Passed to CR_FormatDataEdit so that date literals are written in the form this database type
    ''' expects.
    ''' </summary>
    Dim mvarTipoBanco As Short
    Dim mpfuCodPessoa As Integer
    Dim mpfuCodLotacao As String = ""
    Dim mpfuCodGRPS As Short
    Dim mpfuCodCentroCusto As String = ""
    Dim mpfuCodPessoaSuperv As Integer
    ''' <summary>
    ''' Kept as Object and passed through CStr at each use, so any value CStr accepts can be
    ''' assigned.
    ''' </summary>
    Dim mpfuDataAdmissao As Object
    Dim mpfuCategTrab As String = ""
    Dim mpfuClasseContrib As String = ""
    Dim mpfuOcorrencia As String = ""
    Dim mpfuESCodCateg As String = ""
    Dim mpfuESGrauExp As Short

    Public WriteOnly Property DataAdmissao() As Object
        Set(ByVal Value As Object)
            mpfuDataAdmissao = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the admission date into the contract start date and the other date columns for
    ''' mpfuCodPessoa. The two UPDATEs run as separate statements, so if the second one fails the
    ''' first stays applied unless the caller wraps the call in a transaction. Needs BD, CodPessoa,
    ''' TipoBanco and DataAdmissao set first.
    ''' </summary>
    Public Sub AjustaDtAdmissao()
        On Error GoTo Erro_AjustaDtAdmissao

        Dim mvarWASQL As String
        Dim rs As ADODB.Recordset

        mvarWASQL = ""
        mvarWASQL = "UPDATE PESSOA_FUNC "
        mvarWASQL = mvarWASQL & " SET pfuDtInicioContrato =" & CR77Lib.oLib.CR_FormatDataEdit(CStr(mpfuDataAdmissao), mvarTipoBanco, "")
        mvarWASQL = mvarWASQL & " WHERE pfuCodPessoa=" & mpfuCodPessoa

        mvarCn.Execute(mvarWASQL)

        mvarWASQL = "UPDATE PESSOA_FIS_FUNC "
        mvarWASQL = mvarWASQL & " SET pffPerAquisitivo =" & CR77Lib.oLib.CR_FormatDataEdit(CStr(mpfuDataAdmissao), mvarTipoBanco, "") & ","
        ' The extra column is set only when the login's CustomID equals this value. Its trailing
        ' comma keeps the SET list valid before pffFGTSDtOpcao.
        If CR77LibLogin.HSIS.CustomID = "CST0139" Then
            mvarWASQL = mvarWASQL & " pffPerAquisitivoLP =" & CR77Lib.oLib.CR_FormatDataEdit(CStr(mpfuDataAdmissao), mvarTipoBanco, "") & ","
        End If
        mvarWASQL = mvarWASQL & " pffFGTSDtOpcao =" & CR77Lib.oLib.CR_FormatDataEdit(CStr(mpfuDataAdmissao), mvarTipoBanco, "")
        mvarWASQL = mvarWASQL & " WHERE pffCodPessoa=" & mpfuCodPessoa

        mvarCn.Execute(mvarWASQL)

        mvarRetorno = 0

TrataSaida:
        ' Clean-up shared by the success path and the error path, which reaches it through Resume.
        If Not rs Is Nothing Then
            rs.Close()
        End If
        rs = Nothing
        Exit Sub

Erro_AjustaDtAdmissao:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: AjustaDtAdmissão")
        mvarRetorno = 2
        Resume TrataSaida
    End Sub

    Public Property CodCentroCusto() As String
        Get
            CodCentroCusto = mpfuCodCentroCusto
        End Get
        Set(ByVal Value As String)
            mpfuCodCentroCusto = Value
        End Set
    End Property

    Public ReadOnly Property CategTrab() As String
        Get
            CategTrab = mpfuCategTrab
        End Get
    End Property

    Public ReadOnly Property ESCodCateg() As String
        Get
            ESCodCateg = mpfuESCodCateg
        End Get
    End Property

    Public ReadOnly Property ESGrauExp() As Short
        Get
            ESGrauExp = mpfuESGrauExp
        End Get
    End Property

    Public ReadOnly Property ClasseContrib() As String
        Get
            ClasseContrib = mpfuClasseContrib
        End Get
    End Property

    Public ReadOnly Property Ocorrencia() As String
        Get
            Ocorrencia = mpfuOcorrencia
        End Get
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mpfuCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mpfuCodPessoa = Value
        End Set
    End Property

    Public Property CodGRPS() As Short
        Get
            CodGRPS = mpfuCodGRPS
        End Get
        Set(ByVal Value As Short)
            mpfuCodGRPS = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mpfuCodLotacao
        End Get
        Set(ByVal Value As String)
            mpfuCodLotacao = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    Public Sub FechaSet()
        ' Errors are ignored so that closing an already closed recordset cannot stop the reference
        ' from being released.
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing
    End Sub

    ''' <summary>
    ''' pModo 1 means insert, and any other value means update. The lookup sets the result codes:
    ''' inserting a person who already has a row gives 15, and updating a person with no row gives
    ''' 45. No SQL is written in either case.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        Dim rsPFU As ADODB.Recordset
        Dim mvarWASQL As String
        Dim mvarWModo As Short

        On Error GoTo Erro_Salva

        mvarWASQL = ""
        mvarWASQL = "SELECT * FROM PESSOA_FUNC "
        mvarWASQL = mvarWASQL & " WHERE pfuCodPessoa=" & mpfuCodPessoa

        ' Used only to test whether the row exists; the recordset is closed on exit.
        rsPFU = mvarCn.Execute(mvarWASQL)

        If rsPFU.EOF Then
            If pModo = 1 Then
                mvarWModo = 1
            Else
                mvarRetorno = 45
                GoTo TrataSaida
            End If
        Else
            If pModo = 1 Then
                mvarRetorno = 15
                GoTo TrataSaida
            Else
                mvarWModo = 0
            End If
        End If

        If mvarWModo = 1 Then
            mvarWASQL = "INSERT INTO PESSOA_FUNC "
            mvarWASQL = mvarWASQL & "(pfuCodPessoa,pfuCodLotacao,pfuCodGRPS,pfuCodCentroCusto,pfuCodPessoaSuperv)"
            mvarWASQL = mvarWASQL & " VALUES ("
            mvarWASQL = mvarWASQL & mpfuCodPessoa & ","
            ' Single quotes are doubled so that text values stay inside their SQL string literals.
            mvarWASQL = mvarWASQL & "'" & Replace(mpfuCodLotacao, "'", "''") & "',"
            mvarWASQL = mvarWASQL & mpfuCodGRPS & ","
            mvarWASQL = mvarWASQL & "'" & Replace(mpfuCodCentroCusto, "'", "''") & "',"
            mvarWASQL = mvarWASQL & mpfuCodPessoaSuperv & ")"

            mvarCn.Execute(mvarWASQL)
        Else
            ' Builds the SET list only from columns holding a non-blank or non-zero value, so an
            ' update cannot clear a column to blank or zero.
            mvarWASQL = ""
            If Trim(mpfuCodLotacao) <> "" Then
                mvarWASQL = mvarWASQL & " pfuCodLotacao ='" & Replace(mpfuCodLotacao, "'", "''") & "'"
            End If
            If mpfuCodGRPS <> 0 Then
                mvarWASQL = mvarWASQL & " ,pfuCodGRPS = " & mpfuCodGRPS
            End If
            If Trim(mpfuCodCentroCusto) <> "" Then
                mvarWASQL = mvarWASQL & " ,pfuCodCentroCusto ='" & Replace(mpfuCodCentroCusto, "'", "''") & "'"
            End If
            If mpfuCodPessoaSuperv <> 0 Then
                mvarWASQL = mvarWASQL & " ,pfuCodPessoaSuperv=" & mpfuCodPessoaSuperv
            End If

            ' When the lotação is blank, the list starts with a comma. For example, with only
            ' CodGRPS = 3 set, " ,pfuCodGRPS = 3" becomes " pfuCodGRPS = 3".
            If Left(LTrim(mvarWASQL), 1) = "," Then
                mvarWASQL = " " & Mid(LTrim(mvarWASQL), 2)
            End If

            ' If every value is blank or zero, no statement is run, but Retorno is still set to 0.
            If Trim(mvarWASQL) <> "" Then
                mvarWASQL = "UPDATE PESSOA_FUNC SET " & mvarWASQL & " WHERE pfuCodPessoa=" & mpfuCodPessoa

                mvarCn.Execute(mvarWASQL)
            End If
        End If
        mvarRetorno = 0

TrataSaida:
        If Not rsPFU Is Nothing Then
            rsPFU.Close()
        End If
        rsPFU = Nothing
        Exit Sub

Erro_Salva:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        Resume TrataSaida
    End Sub

    ''' <summary>
    ''' Queries the row for CodPessoa and loads it into the properties. Retorno becomes 1 when no
    ''' row matches, otherwise it takes the result of sMoveDados. The recordset stays open
    ''' afterwards.
    ''' </summary>
    Public Sub MontaSet()
        Dim mvarWASQL As String

        mvarWASQL = ""
        ' This check comes before On Error, so a missing connection is shown in a message box
        ' instead of going to CR_TrataErros.
        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oTransfPFU:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Erro_MontaSet

        ' Closes any earlier result so that repeated calls do not leave recordsets open.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        mvarWASQL = "SELECT * FROM PESSOA_FUNC "
        mvarWASQL = mvarWASQL & " WHERE pfuCodPessoa = " & mpfuCodPessoa

        mvarDset = mvarCn.Execute(mvarWASQL)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDados()
        End If

TrataSaida:
        Exit Sub

Erro_MontaSet:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
        GoTo TrataSaida
    End Sub

    ''' <summary>
    ''' Copies the current row into the fields. A DBNull value becomes "" for text and 0 for
    ''' numbers, so the properties never return DBNull. The start-of-contract date is not read,
    ''' which matches DataAdmissao being write-only.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Erro_MoveDados

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            GoTo TrataSaida
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            GoTo TrataSaida
        End If

        If IsDBNull(mvarDset.Fields("pfuCodPessoa").Value) Then
            mpfuCodPessoa = 0
        Else
            mpfuCodPessoa = mvarDset.Fields("pfuCodPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuCodLotacao").Value) Then
            mpfuCodLotacao = ""
        Else
            mpfuCodLotacao = mvarDset.Fields("pfuCodLotacao").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuCodCentroCusto").Value) Then
            mpfuCodCentroCusto = ""
        Else
            mpfuCodCentroCusto = mvarDset.Fields("pfuCodCentroCusto").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuCodPessoaSuperv").Value) Then
            mpfuCodPessoaSuperv = 0
        Else
            mpfuCodPessoaSuperv = mvarDset.Fields("pfuCodPessoaSuperv").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuCategTrab").Value) Then
            mpfuCategTrab = ""
        Else
            mpfuCategTrab = mvarDset.Fields("pfuCategTrab").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuClasseContrib").Value) Then
            mpfuClasseContrib = ""
        Else
            mpfuClasseContrib = mvarDset.Fields("pfuClasseContrib").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuOcorrencia").Value) Then
            mpfuOcorrencia = ""
        Else
            mpfuOcorrencia = mvarDset.Fields("pfuOcorrencia").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuCodGRPS").Value) Then
            mpfuCodGRPS = 0
        Else
            mpfuCodGRPS = mvarDset.Fields("pfuCodGRPS").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuESCodCateg").Value) Then
            mpfuESCodCateg = ""
        Else
            mpfuESCodCateg = mvarDset.Fields("pfuESCodCateg").Value
        End If

        If IsDBNull(mvarDset.Fields("pfuESGrauExp").Value) Then
            mpfuESGrauExp = 0
        Else
            mpfuESGrauExp = mvarDset.Fields("pfuESGrauExp").Value
        End If

        mvarRetorno = 0

TrataSaida:
        Exit Sub

Erro_MoveDados:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2
        GoTo TrataSaida
    End Sub

    ''' <summary>
    ''' Moves to the next row and loads it, or sets Retorno to 1 at end of data or when MontaSet has
    ''' not run.
    ''' </summary>
    Public Sub LeProximo()
        ' Errors raised by MoveNext or by the load are suppressed and do not go through
        ' CR_TrataErros.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Releases only the recordset. The connection assigned through BD belongs to the caller and is
    ''' left open.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing
    End Sub


    Public Property CodPessoaSuperv() As Integer
        Get
            CodPessoaSuperv = mpfuCodPessoaSuperv
        End Get
        Set(ByVal Value As Integer)
            mpfuCodPessoaSuperv = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Frees the held recordset; suppressing finalization is harmless because the class declares no
    ''' finalizer.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
