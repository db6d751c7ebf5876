' Reads and writes rows of the HIST_SALARIO_GRADE table through an ADODB connection supplied by
' the caller, with person code, change date and change type forming the key and Condicao as the
' only other column written. After BD and TipoBanco are set, MontaSet opens a recordset and loads
' its first row into the properties, and LeProximo moves through the rest. Salva inserts or
' updates only after BuscaChave has recorded whether the key exists, and Exclui removes the keyed
' row. Results go to Retorno: 0 success, 1 no row, 2 error, 15 key already present on insert, 45
' key absent on update.
Imports CR77Lib.oLib
Imports CR77Lib.oErr

Friend Class o76HistoricoGrade
    Implements IDisposable

    ''' <summary>
    ''' Key-presence answer from the last BuscaChave, read by Salva.
    ''' </summary>
    Private mvarChaveExiste As Boolean = False
    ''' <summary>
    ''' Becomes True after a BuscaChave that finished without error; it is not reset by Salva.
    ''' </summary>
    Private mvarBuscaChave As Boolean = False
    Private mvarCn As ADODB.Connection = Nothing
    Private mvarDset As ADODB.Recordset = Nothing
    Private mvarRetorno As Short
    ''' <summary>
    ''' True lists all rows of the person ordered by date descending; False reads one keyed row.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short
    ''' <summary>
    ''' -1 means unset; MontaSet and BuscaChave stop with a message until a type is given for date
    ''' formatting.
    ''' </summary>
    Private mvarTipoBanco As Short = -1
    Private mvarBDEsquema As String = ""

    Private mhsgCodPessoa As Integer
    ''' <summary>
    ''' Object so that either a database date or an empty string for a null column fits.
    ''' </summary>
    Private mhsgDataAlteracao As Object
    Private mhsgTipoAlteracao As String = ""
    Private mhsgCondicao As String = ""
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mhsgCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mhsgCodPessoa = Value
        End Set
    End Property
    Public Property DataAlteracao() As Object
        Get
            DataAlteracao = mhsgDataAlteracao
        End Get
        Set(ByVal Value As Object)
            mhsgDataAlteracao = Value
        End Set
    End Property

    Public Property TipoAlteracao() As String
        Get
            TipoAlteracao = mhsgTipoAlteracao
        End Get
        Set(ByVal Value As String)
            mhsgTipoAlteracao = Value
        End Set
    End Property

    Public Property Condicao() As String
        Get
            Condicao = mhsgCondicao
        End Get
        Set(ByVal Value As String)
            mhsgCondicao = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Setting BD turns the full listing on, so TotalSet = False has to follow it, not
            ' precede it.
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
            ' "sch" becomes "sch.", making sch.HIST_SALARIO_GRADE; an empty value leaves the table
            ' name unprefixed.
            If ((mvarBDEsquema <> "") AndAlso (Right(mvarBDEsquema, 1) <> ".")) Then
                mvarBDEsquema = mvarBDEsquema + "."
            End If
        End Set
    End Property

    ''' <summary>
    ''' Opens the recordset and loads its first row through sMoveDados, which sets Retorno to 0. An
    ''' empty result gives 1; a missing BD or TipoBanco, or a failing query, gives 2.
    ''' </summary>
    Public Sub MontaSet()

        Dim mSqlStmt As String = ""

        If (mvarCn Is Nothing) Then
            VBLibrary.VB6Methods.MsgBox6("oHstGrade:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        ElseIf (mvarTipoBanco = -1) Then
            VBLibrary.VB6Methods.MsgBox6("oHstGrade:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Trata_Erro

        ' Only one recordset stays open per instance, so the old one is closed first.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        mSqlStmt = "SELECT * FROM " + mvarBDEsquema + "HIST_SALARIO_GRADE"
        mSqlStmt = mSqlStmt & " WHERE "

        mSqlStmt = mSqlStmt & " hsgCodPessoa = " & CStr(mhsgCodPessoa)

        If Not mvarTotalSet Then

            ' The date is formatted for the database type, and apostrophes in the type are doubled
            ' inside the quoted literal.
            mSqlStmt = mSqlStmt & " AND hsgDataAlteracao = " & CR_FormatData(mhsgDataAlteracao, mvarTipoBanco)

            mSqlStmt = mSqlStmt & " AND hsgTipoAlteracao ='" & Replace(mhsgTipoAlteracao, "'", "''") & "'"

        Else
            mSqlStmt = mSqlStmt & " ORDER BY hsgDataAlteracao DESC"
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
    ''' Looks up the full key, stores the result for Salva and returns it. Both the normal path and
    ''' the error handler end at Fim_Ivk, where the temporary set is closed. An unset TipoBanco
    ''' returns False and leaves the lookup flag untouched.
    ''' </summary>
    Public Function BuscaChave() As Boolean

        Dim mSqlStmt As String = ""
        Dim mDset As ADODB.Recordset

        If (mvarTipoBanco = -1) Then
            VBLibrary.VB6Methods.MsgBox6("oHstGrade:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            Exit Function
        End If

        On Error GoTo Trata_Erro

        mSqlStmt = "SELECT * FROM " + mvarBDEsquema + "HIST_SALARIO_GRADE"
        mSqlStmt = mSqlStmt & " WHERE "
        mSqlStmt = mSqlStmt & " hsgCodPessoa = " & CStr(mhsgCodPessoa)
        mSqlStmt = mSqlStmt & " AND hsgDataAlteracao = " & CR_FormatData(mhsgDataAlteracao, mvarTipoBanco)
        mSqlStmt = mSqlStmt & " AND hsgTipoAlteracao ='" & Replace(mhsgTipoAlteracao, "'", "''") & "'"

        mDset = mvarCn.Execute(mSqlStmt, ADODB.CursorTypeEnum.adOpenForwardOnly)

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
    ''' pModo 1 requires the key to be absent and inserts; any other value requires it to be present
    ''' and updates. A mismatch sets Retorno to 15 or 45 without touching the table.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        Dim mSqlStmt As String = ""

        If Not mvarBuscaChave Then
            VBLibrary.VB6Methods.MsgBox6("oHstGrade:Método BuscaChave não executado!", MsgBoxStyle.Critical, "Método: Salva")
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

' CR_TrataErros returning 4 sends control back here to rebuild and run the statement once more.
Grava_Registro:

        If mInsere = 1 Then

            mSqlStmt = "INSERT INTO " + mvarBDEsquema + "HIST_SALARIO_GRADE("
            mSqlStmt = mSqlStmt & "hsgCodPessoa,"
            mSqlStmt = mSqlStmt & "hsgDataAlteracao,"
            mSqlStmt = mSqlStmt & "hsgTipoAlteracao, hsgCondicao)"
            mSqlStmt = mSqlStmt & " VALUES ("

            mSqlStmt = mSqlStmt & mhsgCodPessoa & ","

            ' A blank date is sent as NULL.
            If Trim(mhsgDataAlteracao) = "" Then
                mSqlStmt = mSqlStmt & "NULL,"
            Else
                mSqlStmt = mSqlStmt & CR_FormatDataEdit(mhsgDataAlteracao, mvarTipoBanco, "") & ","
            End If

            mSqlStmt = mSqlStmt & "'" & Replace(mhsgTipoAlteracao, "'", "''") & "',"
            mSqlStmt = mSqlStmt & "'" & Replace(mhsgCondicao, "'", "''") & "')"
        Else

            mSqlStmt = "UPDATE " + mvarBDEsquema + "HIST_SALARIO_GRADE SET "

            ' Condicao is the only column rewritten; the three key columns stay in the WHERE
            ' clause.
            mSqlStmt = mSqlStmt & "hsgCondicao ='" & Replace(mhsgCondicao, "'", "''") & "'"

            mSqlStmt = mSqlStmt & " WHERE "
            mSqlStmt = mSqlStmt & " hsgCodPessoa = " & CStr(mhsgCodPessoa)
            mSqlStmt = mSqlStmt & " AND hsgDataAlteracao = " & CR_FormatData(mhsgDataAlteracao, mvarTipoBanco)
            mSqlStmt = mSqlStmt & " AND hsgTipoAlteracao ='" & Replace(mhsgTipoAlteracao, "'", "''") & "'"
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
    ''' Loads the current row into the backing fields, turning a null person code into 0 and the
    ''' other null columns into empty strings.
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

        If IsDBNull(mvarDset.Fields("hsgCodPessoa").Value) Then
            mhsgCodPessoa = Nothing
        Else
            mhsgCodPessoa = mvarDset.Fields("hsgCodPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("hsgDataAlteracao").Value) Then
            mhsgDataAlteracao = ""
        Else
            mhsgDataAlteracao = mvarDset.Fields("hsgDataAlteracao").Value
        End If

        If IsDBNull(mvarDset.Fields("hsgTipoAlteracao").Value) Then
            mhsgTipoAlteracao = ""
        Else
            mhsgTipoAlteracao = mvarDset.Fields("hsgTipoAlteracao").Value
        End If

        If IsDBNull(mvarDset.Fields("hsgCondicao").Value) Then
            mhsgCondicao = ""
        Else
            mhsgCondicao = mvarDset.Fields("hsgCondicao").Value
        End If

        mvarRetorno = 0

        Exit Sub

Trata_Erro:

        ' On 5, the failing statement is skipped and loading goes on; otherwise Retorno becomes 2.
        Select Case CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
            Case 5
                Resume Next
            Case Else
        End Select

        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Deletes the keyed row with no prior check of BD or TipoBanco; a failure sets Retorno to 2.
    ''' </summary>
    Public Sub Exclui()

        Dim mSqlStmt As String = ""

        On Error GoTo Trata_Erro

        mSqlStmt = "DELETE FROM " + mvarBDEsquema + "HIST_SALARIO_GRADE"
        mSqlStmt = mSqlStmt & " WHERE "
        mSqlStmt = mSqlStmt & " hsgCodPessoa = " & CStr(mhsgCodPessoa)
        mSqlStmt = mSqlStmt & " AND hsgDataAlteracao = " & CR_FormatData(mhsgDataAlteracao, mvarTipoBanco)
        mSqlStmt = mSqlStmt & " AND hsgTipoAlteracao ='" & Replace(mhsgTipoAlteracao, "'", "''") & "'"

        mvarCn.Execute(mSqlStmt)

        mvarRetorno = 0

        Exit Sub

Trata_Erro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Moves to the next row and loads it, with 1 in Retorno at the end or when no set is open.
    ''' Errors are suppressed here.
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
    ''' Releases only the recordset; the connection from BD is not closed.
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
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
