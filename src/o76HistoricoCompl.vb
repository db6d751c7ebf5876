' Reads and writes rows of the HIST_SALARIO_COMPL table through an ADODB connection supplied by
' the caller, with person code, change date and change type together identifying a row. The caller
' sets BD, TipoBanco and optionally BDEsquema. MontaSet opens a recordset and copies its current
' row into the public properties, and LeProximo walks the remaining rows. BuscaChave must run
' before Salva, which inserts or updates; Exclui deletes by key. Outcomes are reported through
' Retorno rather than raised: 0 success, 1 no row, 2 error, and 15 or 45 when the Salva mode does
' not match whether the key exists.
Imports CR77Lib.oLib
Imports CR77Lib.oErr

Friend Class o76HistoricoCompl
    Implements IDisposable

    ''' <summary>
    ''' Set by BuscaChave to whether the key row exists; Salva uses it to decide between insert and
    ''' update.
    ''' </summary>
    Private mvarChaveExiste As Boolean = False
    ''' <summary>
    ''' True only after a BuscaChave that finished without error, and Salva refuses to run while it
    ''' is False. Salva does not clear it, so the last lookup governs every later Salva until
    ''' BuscaChave runs again.
    ''' </summary>
    Private mvarBuscaChave As Boolean = False
    Private mvarCn As ADODB.Connection = Nothing
    Private mvarDset As ADODB.Recordset = Nothing
    Private mvarRetorno As Short
    ''' <summary>
    ''' When True, MontaSet lists every row of the person, newest first; when False, it reads only
    ''' the row matching the full key.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short
    ''' <summary>
    ''' -1 means not yet set. MontaSet and BuscaChave refuse to run until it is given, because the
    ''' date literal is formatted according to it.
    ''' </summary>
    Private mvarTipoBanco As Short = -1
    ''' <summary>
    ''' Schema prefix, kept with a trailing dot so it can be placed directly before the table name.
    ''' </summary>
    Private mvarBDEsquema As String = ""

    Private mhscCodPessoa As Integer
    ''' <summary>
    ''' Held as Object so it can carry either a date read from the database or an empty string
    ''' standing for a null column.
    ''' </summary>
    Private mhscDataAlteracao As Object
    Private mhscTipoAlteracao As String = ""
    Private mhscDenominacao As String = ""
    Private mhscValor As Double

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mhscCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mhscCodPessoa = Value
        End Set
    End Property

    Public Property DataAlteracao() As Object
        Get
            DataAlteracao = mhscDataAlteracao
        End Get
        Set(ByVal Value As Object)
            mhscDataAlteracao = Value
        End Set
    End Property

    Public Property TipoAlteracao() As String
        Get
            TipoAlteracao = mhscTipoAlteracao
        End Get
        Set(ByVal Value As String)
            mhscTipoAlteracao = Value
        End Set
    End Property

    Public Property Denominacao() As String
        Get
            Denominacao = mhscDenominacao
        End Get
        Set(ByVal Value As String)
            mhscDenominacao = Value
        End Set
    End Property

    Public Property Valor() As Double
        Get
            Valor = mhscValor
        End Get
        Set(ByVal Value As Double)
            mhscValor = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning a connection switches to the whole-person listing, so TotalSet = False
            ' must be set after BD, not before, to read a single keyed row.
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
    Public WriteOnly Property BDEsquema() As String
        Set(ByVal Value As String)
            mvarBDEsquema = Value
            ' Example: "dbo" becomes "dbo.", giving dbo.HIST_SALARIO_COMPL; a value already ending
            ' in a dot is kept, and an empty value leaves the bare table name.
            If ((mvarBDEsquema <> "") AndAlso (Right(mvarBDEsquema, 1) <> ".")) Then
                mvarBDEsquema = mvarBDEsquema + "."
            End If
        End Set
    End Property
    ''' <summary>
    ''' Opens the recordset for the current person. On a non-empty result the first row is loaded by
    ''' sMoveDados, which sets Retorno to 0; an empty result gives 1, and a missing BD, a missing
    ''' TipoBanco or a failed query gives 2.
    ''' </summary>
    Public Sub MontaSet()

        Dim mSqlStmt As String = ""

        If (mvarCn Is Nothing) Then
            VBLibrary.VB6Methods.MsgBox6("oHstCompl:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        ElseIf (mvarTipoBanco = -1) Then
            VBLibrary.VB6Methods.MsgBox6("oHstCompl:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Trata_Erro

        ' The previous recordset is closed first, so each instance holds at most one open set.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        mSqlStmt = "SELECT * FROM " + mvarBDEsquema + "HIST_SALARIO_COMPL"
        mSqlStmt = mSqlStmt & " WHERE "

        mSqlStmt = mSqlStmt & " hscCodPessoa = " & CStr(mhscCodPessoa)

        If Not mvarTotalSet Then

            ' The date literal depends on the database type, and apostrophes in the change type
            ' are doubled, so O'B is sent as 'O''B'.
            mSqlStmt = mSqlStmt & " AND hscDataAlteracao = " & CR_FormatData(mhscDataAlteracao, mvarTipoBanco)

            mSqlStmt = mSqlStmt & " AND hscTipoAlteracao ='" & Replace(mhscTipoAlteracao, "'", "''") & "'"

        Else
            mSqlStmt = mSqlStmt & " ORDER BY hscDataAlteracao DESC"
        End If

        mvarDset = mvarCn.Execute(mSqlStmt, ADODB.CursorTypeEnum.adOpenForwardOnly)

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        sMoveDados()

        Exit Sub

Trata_Erro:

        CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Checks whether a row with the current person, date and type exists, records the answer for
    ''' Salva and returns it. The temporary recordset is closed at Fim_Ivk, which both the normal
    ''' path and the error handler reach. If TipoBanco was never set, it returns False without
    ''' marking the lookup as done.
    ''' </summary>
    Public Function BuscaChave() As Boolean

        Dim mSqlStmt As String = ""
        Dim mDset As ADODB.Recordset

        If (mvarTipoBanco = -1) Then
            VBLibrary.VB6Methods.MsgBox6("oHstCompl:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            Exit Function
        End If

        On Error GoTo Trata_Erro

        mSqlStmt = "SELECT * FROM " + mvarBDEsquema + "HIST_SALARIO_COMPL"
        mSqlStmt = mSqlStmt & " WHERE "
        mSqlStmt = mSqlStmt & " hscCodPessoa = " & CStr(mhscCodPessoa)
        mSqlStmt = mSqlStmt & " AND hscDataAlteracao = " & CR_FormatData(mhscDataAlteracao, mvarTipoBanco)
        mSqlStmt = mSqlStmt & " AND hscTipoAlteracao ='" & Replace(mhscTipoAlteracao, "'", "''") & "'"

        mDset = mvarCn.Execute(mSqlStmt, , 0)

        If mDset.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If

        mvarBuscaChave = True

Fim_Ivk:

        If Not mDset Is Nothing Then
            mDset.Close()
        End If
        mDset = Nothing

        Exit Function

Trata_Erro:

        CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaChave")
        mvarBuscaChave = False
        BuscaChave = False
        Resume Fim_Ivk

    End Function
    ''' <summary>
    ''' pModo 1 inserts and any other value updates. The mode is checked against the last
    ''' BuscaChave: an insert on an existing key gives Retorno 15, an update on a missing key gives
    ''' 45, and in both cases no SQL is run.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        Dim mSqlStmt As String = ""

        If Not mvarBuscaChave Then
            VBLibrary.VB6Methods.MsgBox6("oHstCompl:Método BuscaChave não executado!", MsgBoxStyle.Critical, "Método: Salva")
            mvarRetorno = 2
            Exit Sub
        End If

        Dim mInsere As Short

        On Error GoTo Trata_Erro

        If Not mvarChaveExiste Then
            If pModo = 1 Then
                mInsere = 1
            Else
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                mvarRetorno = 15
                Exit Sub
            Else
                mInsere = 0
            End If
        End If

' The error handler jumps back here when CR_TrataErros returns 4, so the statement is rebuilt from
' the same fields and executed again.
Grava_Registro:

        If mInsere = 1 Then

            mSqlStmt = "INSERT INTO " + mvarBDEsquema + "HIST_SALARIO_COMPL("
            mSqlStmt = mSqlStmt & "hscCodPessoa,"
            mSqlStmt = mSqlStmt & "hscDataAlteracao,"
            mSqlStmt = mSqlStmt & "hscTipoAlteracao,"
            mSqlStmt = mSqlStmt & "hscDenominacao,"
            mSqlStmt = mSqlStmt & "hscValor)"
            mSqlStmt = mSqlStmt & " VALUES ("

            mSqlStmt = mSqlStmt & mhscCodPessoa & ","

            ' A blank date is stored as NULL instead of as a formatted literal.
            If Trim(mhscDataAlteracao) = "" Then
                mSqlStmt = mSqlStmt & "NULL,"
            Else
                mSqlStmt = mSqlStmt & CR_FormatDataEdit(mhscDataAlteracao, mvarTipoBanco, "") & ","
            End If

            mSqlStmt = mSqlStmt & "'" & Replace(mhscTipoAlteracao, "'", "''") & "',"
            mSqlStmt = mSqlStmt & "'" & CR_fCheckTexto(mhscDenominacao) & "',"
            mSqlStmt = mSqlStmt & CR_DesformatVlr(mhscValor) & ")"
        Else

            ' Only the two non-key columns change; person, date and type select the row.
            mSqlStmt = "UPDATE " + mvarBDEsquema + "HIST_SALARIO_COMPL SET "

            mSqlStmt = mSqlStmt & "hscDenominacao ='" & CR_fCheckTexto(mhscDenominacao) & "',"
            mSqlStmt = mSqlStmt & "hscValor = " & CR_DesformatVlr(mhscValor)

            mSqlStmt = mSqlStmt & " WHERE "
            mSqlStmt = mSqlStmt & " hscCodPessoa = " & CStr(mhscCodPessoa)
            mSqlStmt = mSqlStmt & " AND hscDataAlteracao = " & CR_FormatData(mhscDataAlteracao, mvarTipoBanco)
            mSqlStmt = mSqlStmt & " AND hscTipoAlteracao ='" & Replace(mhscTipoAlteracao, "'", "''") & "'"
        End If

        mvarCn.Execute(mSqlStmt)

        mvarRetorno = 0

Erro_Execucao:

        Exit Sub

Trata_Erro:

        If CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva") = 4 Then
            Resume Grava_Registro
        End If

        mvarRetorno = 2
        Resume Erro_Execucao

    End Sub
    ''' <summary>
    ''' Copies the current row of mvarDset into the backing fields. Null columns become 0 for the
    ''' two numeric fields and an empty string for the others.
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

        If IsDBNull(mvarDset.Fields("hscCodPessoa").Value) Then
            mhscCodPessoa = Nothing
        Else
            mhscCodPessoa = mvarDset.Fields("hscCodPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("hscDataAlteracao").Value) Then
            mhscDataAlteracao = ""
        Else
            mhscDataAlteracao = mvarDset.Fields("hscDataAlteracao").Value
        End If

        If IsDBNull(mvarDset.Fields("hscTipoAlteracao").Value) Then
            mhscTipoAlteracao = ""
        Else
            mhscTipoAlteracao = mvarDset.Fields("hscTipoAlteracao").Value
        End If

        If IsDBNull(mvarDset.Fields("hscDenominacao").Value) Then
            mhscDenominacao = ""
        Else
            mhscDenominacao = mvarDset.Fields("hscDenominacao").Value
        End If

        If IsDBNull(mvarDset.Fields("hscValor").Value) Then
            mhscValor = Nothing
        Else
            ' The stored amount passes through CR_fFormataValor before it is kept.
            mhscValor = CR_fFormataValor(mvarDset.Fields("hscValor").Value)
        End If

        mvarRetorno = 0

        Exit Sub

Trata_Erro:

        ' A result of 5 resumes with the next statement, so the remaining columns are still
        ' loaded. Any other result leaves Retorno at 2, with the columns read so far already
        ' copied.
        Select Case CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
            Case 5
                Resume Next
            Case Else
        End Select

        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Deletes the row matching the current person, date and type. It checks neither BD nor
    ''' TipoBanco first, and any failure ends in Retorno 2.
    ''' </summary>
    Public Sub Exclui()

        Dim mSqlStmt As String = ""

        On Error GoTo Trata_Erro

        mSqlStmt = "DELETE FROM " + mvarBDEsquema + "HIST_SALARIO_COMPL"
        mSqlStmt = mSqlStmt & " WHERE "
        mSqlStmt = mSqlStmt & " hscCodPessoa = " & CStr(mhscCodPessoa)
        mSqlStmt = mSqlStmt & " AND hscDataAlteracao = " & CR_FormatData(mhscDataAlteracao, mvarTipoBanco)
        mSqlStmt = mSqlStmt & " AND hscTipoAlteracao ='" & Replace(mhscTipoAlteracao, "'", "''") & "'"

        mvarCn.Execute(mSqlStmt)

        mvarRetorno = 0

        Exit Sub

Trata_Erro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Advances the set opened by MontaSet and loads the new row. Retorno becomes 1 when there is
    ''' no set or the end is reached, and because errors are skipped, Retorno is the only signal.
    ''' </summary>
    Public Sub LeProximo()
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
    ''' Closes the open recordset only; the connection given through BD stays open.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The disposing flag is not consulted; both paths only close the recordset.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
