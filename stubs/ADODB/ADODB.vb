' Stands in for ADO (Microsoft ActiveX Data Objects: Connection, Recordset, Field, Command, Parameter)
' on top of MySqlConnector. Rows are read into memory when a statement runs (static cursor).

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum ExecuteOptionEnum
        adOptionUnspecified = -1
        adAsyncExecute = 16
        adAsyncFetch = 32
        adAsyncFetchNonBlocking = 64
        adExecuteNoRecords = 128
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
        adCmdTable = 2
        adCmdStoredProc = 4
        adCmdUnknown = 8
        adCmdFile = 256
        adCmdTableDirect = 512
    End Enum

    Public Enum ParameterDirectionEnum
        adParamUnknown = 0
        adParamInput = 1
        adParamOutput = 2
        adParamInputOutput = 3
        adParamReturnValue = 4
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBSTR = 8
        adBoolean = 11
        adVariant = 12
        adDecimal = 14
        adTinyInt = 16
        adBigInt = 20
        adBinary = 128
        adChar = 129
        adWChar = 130
        adNumeric = 131
        adDBDate = 133
        adDBTimeStamp = 135
        adVarChar = 200
        adLongVarChar = 201
        adVarWChar = 202
        adLongVarWChar = 203
        adVarBinary = 204
        adLongVarBinary = 205
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
        adStateConnecting = 2
        adStateExecuting = 4
        adStateFetching = 8
    End Enum

    ''' <summary>An open session with the database; statements run inside its transaction when one is open.</summary>
    Public Class Connection
        Private mCn As MySqlConnection
        Private mTx As MySqlTransaction

        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 30

        Public ReadOnly Property State As ObjectStateEnum
            Get
                If mCn IsNot Nothing AndAlso mCn.State = ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        ''' <summary>
        ''' Options is ignored here, so an asynchronous open (adAsyncConnect in ADO) still blocks
        ''' until the connection is made.
        ''' </summary>
        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim b As New MySqlConnectionStringBuilder(Me.ConnectionString)
            If UserID <> "" Then b.UserID = UserID
            If Password <> "" Then b.Password = Password
            b.ConvertZeroDateTime = True
            b.TreatTinyAsBoolean = False
            b.DefaultCommandTimeout = CUInt(Math.Max(0, CommandTimeout))
            mCn = New MySqlConnection(b.ConnectionString)
            mCn.Open()
        End Sub

        Public Sub Close()
            If mTx IsNot Nothing Then mTx.Dispose() : mTx = Nothing
            If mCn IsNot Nothing Then mCn.Dispose() : mCn = Nothing
        End Sub

        ''' <summary>
        ''' Options is ignored: adExecuteNoRecords still yields a Recordset, and the text always
        ''' runs as plain SQL, whatever command type is passed, unlike ADO.
        ''' </summary>
        Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
            Return Run(CommandText, Nothing, RecordsAffected)
        End Function

        ''' <summary>
        ''' Returns 1 on every call, where ADO returns the nesting level of the transaction just
        ''' begun.
        ''' </summary>
        Public Function BeginTrans() As Integer
            mTx = Cnx().BeginTransaction()
            Return 1
        End Function

        Public Sub CommitTrans()
            If mTx Is Nothing Then Throw New InvalidOperationException("No transaction is active.")
            mTx.Commit() : mTx.Dispose() : mTx = Nothing
        End Sub

        Public Sub RollbackTrans()
            If mTx Is Nothing Then Throw New InvalidOperationException("No transaction is active.")
            mTx.Rollback() : mTx.Dispose() : mTx = Nothing
        End Sub

        Private Function Cnx() As MySqlConnection
            If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Return mCn
        End Function

        ''' <summary>Runs one statement with positional values for its ? markers; rows come back in an open
        ''' Recordset, a statement without rows gives a closed one and sets RecordsAffected.</summary>
        Friend Function Run(sql As String, values As IEnumerable(Of Object), ByRef RecordsAffected As Object) As Recordset
            Using cmd As New MySqlCommand(sql, Cnx(), mTx)
                cmd.CommandTimeout = CommandTimeout
                If values IsNot Nothing Then
                    For Each v In values
                        cmd.Parameters.Add(New MySqlParameter With {.Value = If(v Is Nothing, DBNull.Value, v)})
                    Next
                End If
                Dim rs As New Recordset
                Using rd = cmd.ExecuteReader()
                    If rd.FieldCount > 0 Then rs.Load(rd, Me, sql)
                    Do While rd.NextResult() : Loop
                    RecordsAffected = rd.RecordsAffected
                End Using
                Return rs
            End Using
        End Function
    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

    ''' <summary>Rows of one query held in memory, with a current row; AddNew/Update/Delete write the
    ''' changes back to the query's single table.</summary>
    Public Class Recordset
        Friend Names As New List(Of String)
        Friend Rows As New List(Of Object())
        Private mIndex As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private mPos As Integer
        Private mOpen As Boolean
        Private mCn As Connection
        Private mSql As String
        Private mBuffer As Object()
        Private mAdding As Boolean
        Private mFields As Fields

        Public Sub New()
            mFields = New Fields(Me)
        End Sub

        Friend Sub Load(rd As MySqlDataReader, cn As Connection, sql As String)
            For i = 0 To rd.FieldCount - 1
                Names.Add(rd.GetName(i))
                If Not mIndex.ContainsKey(rd.GetName(i)) Then mIndex.Add(rd.GetName(i), i)
            Next
            Do While rd.Read()
                Dim r(rd.FieldCount - 1) As Object
                rd.GetValues(r)
                Rows.Add(r)
            Loop
            mCn = cn : mSql = sql : mPos = 0 : mOpen = True
        End Sub

        ''' <summary>
        ''' CursorType and LockType are ignored, so every recordset here is static and can be
        ''' updated, and RecordCount gives the row count; ADO's defaults (forward-only, read-only)
        ''' give -1 for RecordCount and refuse Update.
        ''' </summary>
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            Dim sql As String = CStr(Source)
            If Options = CommandTypeEnum.adCmdTable OrElse Options = CommandTypeEnum.adCmdTableDirect Then sql = "SELECT * FROM " & sql
            ' ActiveConnection must be a Connection object in this stub; ADO also accepts a
            ' connection string.
            Dim rs = CType(ActiveConnection, Connection).Run(sql, Nothing, Nothing)
            ' A statement that returns no rows throws here, where ADO leaves the Recordset closed
            ' without raising an error.
            If Not rs.mOpen Then Throw New InvalidOperationException("The statement returned no rows: " & sql)
            Names = rs.Names : Rows = rs.Rows : mIndex = rs.mIndex
            mCn = rs.mCn : mSql = sql : mPos = 0 : mOpen = True
        End Sub

        Public Sub Close()
            Check()
            mOpen = False : Rows = New List(Of Object()) : mBuffer = Nothing
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(mOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Private Sub Check()
            If Not mOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Check()
                Return mPos >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Check()
                Return mPos < 0 OrElse Rows.Count = 0
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Check()
                Return Rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            Check() : mBuffer = Nothing : mPos = 0
        End Sub

        Public Sub MoveLast()
            Check() : mBuffer = Nothing : mPos = Rows.Count - 1
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mBuffer = Nothing : mPos += 1
        End Sub

        Public Sub MovePrevious()
            If BOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mBuffer = Nothing : mPos -= 1
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return mFields
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return mFields(Index)
            End Get
        End Property

        Friend Function Ordinal(Index As Object) As Integer
            Check()
            Dim i As Integer
            If TypeOf Index Is String Then
                If mIndex.TryGetValue(CStr(Index), i) Then Return i
            Else
                i = CInt(Index)
                If i >= 0 AndAlso i < Names.Count Then Return i
            End If
            Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
        End Function

        Friend Function GetValue(i As Integer) As Object
            If mBuffer IsNot Nothing Then Return mBuffer(i)
            If BOF OrElse EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return Rows(mPos)(i)
        End Function

        Friend Sub SetValue(i As Integer, v As Object)
            If mBuffer Is Nothing Then
                If BOF OrElse EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
                mBuffer = CType(Rows(mPos).Clone(), Object())
            End If
            mBuffer(i) = If(v Is Nothing, DBNull.Value, v)
        End Sub

        Public Sub AddNew()
            Check()
            Dim r(Names.Count - 1) As Object
            For i = 0 To r.Length - 1 : r(i) = DBNull.Value : Next
            mBuffer = r : mAdding = True
        End Sub

        Public Sub CancelUpdate()
            Check() : mBuffer = Nothing : mAdding = False
        End Sub

        ''' <summary>Writes the pending new or changed row to the table the query reads.</summary>
        Public Sub Update()
            Check()
            If mBuffer Is Nothing Then Exit Sub
            Dim tbl = SourceTable()
            Dim vals As New List(Of Object)
            Dim sql As String
            If mAdding Then
                Dim cols As New List(Of String)
                For i = 0 To Names.Count - 1
                    If Not IsDBNull(mBuffer(i)) Then cols.Add("`" & Names(i) & "`") : vals.Add(mBuffer(i))
                Next
                sql = "INSERT INTO " & tbl & " (" & String.Join(",", cols) & ") VALUES (" & String.Join(",", cols.Select(Function(c) "?")) & ")"
                mCn.Run(sql, vals, Nothing)
                Rows.Add(mBuffer) : mPos = Rows.Count - 1
            Else
                Dim sets As New List(Of String)
                For i = 0 To Names.Count - 1
                    If Not Object.Equals(mBuffer(i), Rows(mPos)(i)) Then sets.Add("`" & Names(i) & "`=?") : vals.Add(mBuffer(i))
                Next
                If sets.Count > 0 Then
                    sql = "UPDATE " & tbl & " SET " & String.Join(",", sets) & KeyWhere(tbl, vals)
                    mCn.Run(sql, vals, Nothing)
                End If
                Rows(mPos) = mBuffer
            End If
            mBuffer = Nothing : mAdding = False
        End Sub

        ''' <summary>Deletes the current row from the table; the row before it becomes current.</summary>
        Public Sub Delete()
            If BOF OrElse EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mBuffer = Nothing : mAdding = False
            Dim tbl = SourceTable()
            Dim vals As New List(Of Object)
            mCn.Run("DELETE FROM " & tbl & KeyWhere(tbl, vals), vals, Nothing)
            ' ADO keeps the deleted record current until the next move; here the previous row
            ' becomes current at once, so deleting row 0 leaves mPos at -1, BOF true, and a
            ' MoveNext lands on the new first row.
            Rows.RemoveAt(mPos) : mPos -= 1
        End Sub

        Private Function SourceTable() As String
            Dim m = Regex.Match(mSql, "^\s*SELECT\s.+?\sFROM\s+([\w.`]+)\s*(?:$|WHERE\s|ORDER\s)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Throw New InvalidOperationException("The rows cannot be updated: the query does not read a single table.")
            Return m.Groups(1).Value
        End Function

        ' WHERE clause naming the current row by the table's primary key, or by all its read values
        ' when the query does not hold the whole key.
        Private Function KeyWhere(tbl As String, vals As List(Of Object)) As String
            Dim keys As New List(Of String)
            Dim rs = mCn.Run("SELECT COLUMN_NAME FROM information_schema.KEY_COLUMN_USAGE WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME=? AND CONSTRAINT_NAME='PRIMARY'", {tbl.Replace("`", "")}, Nothing)
            For Each r In rs.Rows : keys.Add(CStr(r(0))) : Next
            If keys.Count = 0 OrElse Not keys.All(Function(k) mIndex.ContainsKey(k)) Then keys = Names
            Dim w As New List(Of String)
            For Each k In keys
                w.Add("`" & k & "`<=>?") : vals.Add(Rows(mPos)(mIndex(k)))
            Next
            Return " WHERE " & String.Join(" AND ", w)
        End Function
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Private ReadOnly mRs As Recordset

        Friend Sub New(rs As Recordset)
            mRs = rs
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return New Field(mRs, mRs.Ordinal(Index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mRs.Names.Count
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly mRs As Recordset
        Private ReadOnly mI As Integer

        Friend Sub New(rs As Recordset, i As Integer)
            mRs = rs : mI = i
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mRs.Names(mI)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return mRs.GetValue(mI)
            End Get
            Set(v As Object)
                mRs.SetValue(mI, v)
            End Set
        End Property
    End Class

    ''' <summary>A statement with ? markers filled, in order, from its Parameters.</summary>
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        ''' <summary>
        ''' CommandType is ignored by Execute: adCmdStoredProc or adCmdTable text is run as plain
        ''' SQL, unlike ADO.
        ''' </summary>
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
        ''' <summary>
        ''' Ignored when the command runs, because Run applies the connection's CommandTimeout,
        ''' whereas ADO uses the command's own.
        ''' </summary>
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional Options As Integer = -1) As Recordset
            If ActiveConnection Is Nothing Then Throw New InvalidOperationException("The command has no active connection.")
            Dim vals As IEnumerable(Of Object)
            If TypeOf Parameters Is Array Then
                vals = CType(Parameters, Array).Cast(Of Object)()
            Else
                vals = Me.Parameters.List.Select(Function(p) p.Value)
            End If
            Return ActiveConnection.Run(CommandText, vals.ToList(), RecordsAffected)
        End Function
    End Class

    Public Class Parameters
        Friend ReadOnly List As New List(Of Parameter)

        Public Sub Append(p As Parameter)
            List.Add(p)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Parameter
            Get
                If TypeOf Index Is String Then Return List.First(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index))
            End Get
        End Property
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum
        ''' <summary>
        ''' Direction has no effect: output and return-value parameters are sent as inputs and are
        ''' never filled after Execute, unlike ADO.
        ''' </summary>
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object
    End Class

End Namespace
