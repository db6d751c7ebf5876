' Maps rows of CES_TABREF_PARAMETRO to this object's properties and writes them back through SQL
' strings run on the ADO connection given in BD. Rows are keyed by company, group, table and
' parameter number. MontaSet reads either one row or, with TotalSet on, every row of the
' company/group/table key in NroParametro order, and LeProximo then steps through them. sMoveDados
' copies the current row into the property fields. Salva inserts or updates one row, Exclui
' deletes all rows of the key, and CriaParametrosPadrao uses both to rebuild a default set.
Option Strict Off
Option Explicit On
Friend Class o76TabRefParam
	
    Implements IDisposable
    '--------------------------------------------------------------------------------------------
    '  Framework :
    '            CRLibFAD80.DLL - (CR_CtlFAD, CR_FuncoesFAD)
    '            CRLib80.DLL - (CR_Lib,CR_Erro,CR_ObjCrystal,CR_EndeMgr,CR_EmpMgr)
    '--------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------
    '   Retorno
    '       integer - 0   Pôde chavear
    '                          - 1 Não achou chave
    '                          - 2 Problema na tentativa do chaveamento
    '--------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------
    '  Variaveis auxiliares
    '--------------------------------------------------------------------------------------------
    Private mvarChaveExiste As Boolean
    Private mvarBuscaChave As Boolean

    '--------------------------------------------------------------------------------------------
    '  Variaveis auxiliares para o funcionamento da Classe
    '--------------------------------------------------------------------------------------------
	Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Recordset opened by MontaSet and used as the cursor for LeProximo. It stays open between
    ''' calls until the next MontaSet or Class_Terminate_VB6 closes it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
	''' <summary>
	''' Status of the last MontaSet, LeProximo, Salva, Exclui or row copy, using the codes 0, 1 and
	''' 2 described above. ContaRegistros never changes it.
	''' </summary>
	Private mvarRetorno As Short
	''' <summary>
	''' When True, MontaSet fetches all rows of the key rather than the single row named by
	''' NroParametro.
	''' </summary>
	Private mvarTotalSet As Boolean
	Private mvarOrdemSet As Short
    ''' <summary>
    ''' -1 marks the value as not assigned. MontaSet refuses to run with error 1020 until TipoBanco
    ''' is set to any other value.
    ''' </summary>
    Private mvarTipoBanco As Short = -1

    '--------------------------------------------------------------------------------------------
    '  Variaveis que armazenam as conteúdos das colunas da tabela
    '--------------------------------------------------------------------------------------------
    Private mCodEmpresa As String = ""
    Private mCodGrupo As String = ""
    Private mCodTabela As String = ""
    Private mNroParametro As Short
    Private mPercentual As Double

    '--------------------------------------------------------------------------------------------
    '  Get/Set de Propriedades
    '--------------------------------------------------------------------------------------------

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property CodGrupo() As String
        Get
            CodGrupo = mCodGrupo
        End Get
        Set(ByVal Value As String)
            mCodGrupo = Value
        End Set
    End Property

    Public Property CodTabela() As String
        Get
            CodTabela = mCodTabela
        End Get
        Set(ByVal Value As String)
            mCodTabela = Value
        End Set
    End Property

    Public Property NroParametro() As Short
        Get
            NroParametro = mNroParametro
        End Get
        Set(ByVal Value As Short)
            mNroParametro = Value
        End Set
    End Property

    Public Property Percentual() As Double
        Get
            Percentual = mPercentual
        End Get
        Set(ByVal Value As Double)
            mPercentual = Value
        End Set
    End Property


    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning the connection also switches MontaSet to whole-set mode. A caller who
            ' wants a single-row read must set TotalSet = False after setting BD, not before.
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

    '--------------------------------------------------------------------------------------------
    '  Duplica os apóstrofos de um texto usado entre aspas simples no SQL
    '--------------------------------------------------------------------------------------------
    Private Function fTextoSQL(ByVal pValor As String) As String
        ' For example, A'B becomes A''B, so the value ends the quoted SQL literal at the intended
        ' quote.
        fTextoSQL = Replace(pValor, "'", "''")
    End Function


    ''' <summary>
    ''' Counts the rows of the company/group/table key, whatever their NroParametro. It returns 0
    ''' when the query yields no row or a null count. It has no error handler, so connection or SQL
    ''' errors reach the caller.
    ''' </summary>
    Public Function ContaRegistros() As Short
        Dim mSQL As String
        Dim mData As ADODB.Recordset

        mSQL = "SELECT Count(NroParametro) AS C FROM CES_TABREF_PARAMETRO"

        mSQL = mSQL & " WHERE "
        mSQL = mSQL & " CodEmpresa ='" & fTextoSQL(mCodEmpresa) & "'"
        mSQL = mSQL & " AND CodGrupo ='" & fTextoSQL(mCodGrupo) & "'"
        mSQL = mSQL & " AND CodTabela ='" & fTextoSQL(mCodTabela) & "'"

        mData = mvarCn.Execute(mSQL, , 0)

        If mData.EOF Then
            ContaRegistros = 0
        Else
            If Not IsDBNull(mData.Fields("c").Value) Then
                ContaRegistros = mData.Fields("c").Value
            Else
                ContaRegistros = 0
            End If
        End If
        mData = Nothing
    End Function

    ''' <summary>
    ''' Deletes the key's rows, then writes pNroNiveis rows with a central level at 100. Levels
    ''' below it fall and levels above it rise by a fixed step. Example with 5 levels: step =
    ''' Int(100/7) = 14 and central = 3. Rows 2 and 1 get 86 and 72, row 3 gets 100, and rows 4 and
    ''' 5 get 114 and 128.
    ''' </summary>
    Public Function CriaParametrosPadrao(ByVal pNroNiveis As Short) As Boolean
        On Error GoTo L1
        Dim mPerc As Double
        Dim mNivelCentral As Short
        Dim i As Short
        Dim j As Short
        Dim mCount As Short

        mPerc = Int(100 / (pNroNiveis + 2))
        ' CShort rounds halves to even. With 4 levels the central level is 2 (from 2.5), leaving
        ' one level below and two above. With 6 levels it is 4 (from 3.5), leaving three below and
        ' two above. With 0 levels a single row numbered 0 at 100 is written.
        mNivelCentral = CShort((pNroNiveis + 1) / 2)

        mCount = 1

        ' Clearing the key first keeps rows from an earlier, larger level count from surviving. If
        ' the delete fails, nothing is written and the function returns False.
        Call Exclui()
        If mvarRetorno <> 0 Then GoTo L0

        For i = 1 To mNivelCentral - 1
            ' The parameter number counts down from just below the centre while the percentage
            ' drops by one step per level.
            Me.NroParametro() = mNivelCentral - i
            Me.Percentual() = 100 - (mCount * mPerc)
            Call Salva()
            If mvarRetorno <> 0 Then GoTo L0
            mCount = mCount + 1
        Next
        Me.NroParametro() = mNivelCentral
        Me.Percentual() = 100
        Call Salva()
        If mvarRetorno <> 0 Then GoTo L0

        mCount = 1

        ' The levels above the centre count up to pNroNiveis, and mCount restarts at 1 so the
        ' first of them is exactly one step above 100.
        For j = mNivelCentral + 1 To pNroNiveis
            Me.NroParametro() = j
            Me.Percentual() = 100 + (mCount * mPerc)
            Call Salva()
            If mvarRetorno <> 0 Then GoTo L0
            mCount = mCount + 1
        Next

        ' Exclui and Salva trap their own errors and record them in Retorno, so those errors never
        ' reach L1. A failure recorded in Retorno stops the rebuild and the function returns False.
        CriaParametrosPadrao = True
' The result is still False here unless the True assignment above was reached.
L0:
        Exit Function
L1:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: CriaParametrosPadrao", 0)
        CriaParametrosPadrao = False
        Resume L0
    End Function

    ''' <summary>
    ''' Needs BD and TipoBanco set beforehand. It discards any earlier recordset, runs the query,
    ''' and copies the first row into the properties when one exists.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo L0

        Dim mSQL As String = ""

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(1002, "", MsgBoxStyle.Critical, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        If mvarTipoBanco = -1 Then
            CR77Lib.oErr.CR_ExibeErros(1020, "", MsgBoxStyle.Critical, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        If Not mvarDset Is Nothing Then
            If mvarDset.State = ADODB.ObjectStateEnum.adStateOpen Then mvarDset.Close()
        End If
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset
        mSQL = "SELECT * FROM CES_TABREF_PARAMETRO"

        mSQL = mSQL & " WHERE "
        mSQL = mSQL & " CodEmpresa ='" & fTextoSQL(mCodEmpresa) & "'"
        mSQL = mSQL & " AND CodGrupo ='" & fTextoSQL(mCodGrupo) & "'"
        mSQL = mSQL & " AND CodTabela ='" & fTextoSQL(mCodTabela) & "'"
        ' Single-row mode filters on the current NroParametro. Whole-set mode orders by it so that
        ' LeProximo visits parameters in ascending number.
        If mvarTotalSet = False Then
            mSQL = mSQL & " AND NroParametro = " & CStr(mNroParametro)
        Else
            mSQL = mSQL & " ORDER BY NroParametro"
        End If

        mvarDset = mvarCn.Execute(mSQL, , 0)

        ' With no matching row, Retorno becomes 1 and the properties keep their previous values.
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDados()
        End If

        Exit Sub

L0:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: MontaSet", 0)
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Writes the current property values as one row. An existing row for the full key, including
    ''' NroParametro, is updated; otherwise a new row is inserted. The existence check and the write
    ''' are two separate statements.
    ''' </summary>
    Public Sub Salva()
        On Error GoTo L2
        Dim mSQL As String
        Dim mInclui As Short

        mSQL = "SELECT * FROM CES_TABREF_PARAMETRO"
        mSQL = mSQL & " WHERE "
        mSQL = mSQL & " CodEmpresa ='" & fTextoSQL(mCodEmpresa) & "'"
        mSQL = mSQL & " AND CodGrupo ='" & fTextoSQL(mCodGrupo) & "'"
        mSQL = mSQL & " AND CodTabela ='" & fTextoSQL(mCodTabela) & "'"
        mSQL = mSQL & " AND NroParametro = " & CStr(mNroParametro)

        ' An error in this lookup is retried by rerunning the lookup itself.
        If mvarCn.Execute(mSQL, , 0).EOF Then
            mInclui = 1
        Else
            mInclui = 0
        End If

L0:
        If mInclui = 1 Then
            mSQL = "INSERT INTO CES_TABREF_PARAMETRO("
            mSQL = mSQL & "CodEmpresa,"
            mSQL = mSQL & "CodGrupo,"
            mSQL = mSQL & "CodTabela,"
            mSQL = mSQL & "NroParametro,"
            mSQL = mSQL & "Percentual)"
            mSQL = mSQL & " VALUES ("

            mSQL = mSQL & "'" & fTextoSQL(mCodEmpresa) & "',"
            mSQL = mSQL & "'" & fTextoSQL(mCodGrupo) & "',"
            mSQL = mSQL & "'" & fTextoSQL(mCodTabela) & "',"
            mSQL = mSQL & mNroParametro & ","
            mSQL = mSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mPercentual)) & ")"
        Else
            mSQL = "UPDATE CES_TABREF_PARAMETRO SET "
            mSQL = mSQL & "Percentual = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mPercentual))
            mSQL = mSQL & " WHERE "
            mSQL = mSQL & " CodEmpresa ='" & fTextoSQL(mCodEmpresa) & "'"
            mSQL = mSQL & " AND CodGrupo ='" & fTextoSQL(mCodGrupo) & "'"
            mSQL = mSQL & " AND CodTabela ='" & fTextoSQL(mCodTabela) & "'"
            mSQL = mSQL & " AND NroParametro = " & CStr(mNroParametro)
        End If

        ' Retorno is set to 0 only after the INSERT or UPDATE has run without error.
        mvarCn.Execute(mSQL, , ADODB.CommandTypeEnum.adCmdUnspecified)
        mvarRetorno = 0

L1:
        Exit Sub

L2:
        ' A return of 4 (MsgBoxResult.Retry) reruns the statement that failed. Any other
        ' answer sets Retorno to 2.
        Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: Salva", 0)
            Case 4
                Resume
        End Select
        mvarRetorno = 2
        Resume L1
    End Sub

    ''' <summary>
    ''' Copies the current recordset row into the property fields. Null text columns become "" and
    ''' null numbers become 0. Retorno becomes 1 when there is no recordset or no current row, and 0
    ''' after a complete copy.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo L0


        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If


        If IsDBNull(mvarDset.Fields("CodEmpresa").Value) Then
            mCodEmpresa = ""
        Else
            mCodEmpresa = mvarDset.Fields("CodEmpresa").Value
        End If

        If IsDBNull(mvarDset.Fields("CodGrupo").Value) Then
            mCodGrupo = ""
        Else
            mCodGrupo = mvarDset.Fields("CodGrupo").Value
        End If

        If IsDBNull(mvarDset.Fields("CodTabela").Value) Then
            mCodTabela = ""
        Else
            mCodTabela = mvarDset.Fields("CodTabela").Value
        End If

        If IsDBNull(mvarDset.Fields("NroParametro").Value) Then
            mNroParametro = 0
        Else
            mNroParametro = mvarDset.Fields("NroParametro").Value
        End If

        If IsDBNull(mvarDset.Fields("Percentual").Value) Then
            mPercentual = 0
        Else
            ' The stored value passes through CR_fFormataValor before it is kept in mPercentual.
            mPercentual = CR77Lib.oLib.CR_fFormataValor((mvarDset.Fields("Percentual").Value))
        End If


        mvarRetorno = 0
        Exit Sub

L0:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: MoveDados", 0)
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Deletes every parameter row for the company/group/table key. The current NroParametro plays
    ''' no part in the filter.
    ''' </summary>
    Public Sub Exclui()
        Dim mSQL As String = ""

        On Error GoTo L0

        mSQL = "DELETE FROM CES_TABREF_PARAMETRO"
        mSQL = mSQL & " WHERE "
        mSQL = mSQL & " CodEmpresa ='" & fTextoSQL(mCodEmpresa) & "'"
        mSQL = mSQL & " AND CodGrupo ='" & fTextoSQL(mCodGrupo) & "'"
        mSQL = mSQL & " AND CodTabela ='" & fTextoSQL(mCodTabela) & "'"

        mvarCn.Execute(mSQL, , ADODB.CommandTypeEnum.adCmdUnspecified)
        mvarRetorno = 0

        Exit Sub

L0:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Método: Exclui", 0)
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Advances the cursor that MontaSet opened and loads the next row. A caller loops until
    ''' Retorno is 1.
    ''' </summary>
    Public Sub LeProximo()

        ' Errors from MoveNext, such as moving past the end, are ignored; the EOF test below then
        ' reports 1.
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()

        '
        '   Se for fim do arquivo, retorna com 1
        '
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        '
        ' Seta o conteúdo
        '
        Call sMoveDados()

    End Sub

    Private Sub Class_Initialize_VB6()

	End Sub

	''' <summary>
	''' Closes the recordset only if it is open, and suppresses errors so cleanup always finishes.
	''' </summary>
	Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            If mvarDset.State = ADODB.ObjectStateEnum.adStateOpen Then mvarDset.Close()
        End If
        mvarDset = Nothing

	End Sub

    ''' <summary>
    ''' Runs the empty initialiser, so a new instance starts with TipoBanco at -1 and no connection.
    ''' MontaSet will fail until both are set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Closes and drops only the recordset. The connection set through BD is left open.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
