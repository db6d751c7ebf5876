' Loads and updates one person's employment salary data (position, salary level, salary value,
' union and registration number) from PESSOA_FIS_FUNC joined to CES_CARGO, over an ADODB
' connection the caller assigns through BD. MontaSet queries the current CodPessoa and copies the
' first row into the fields through sMoveDados. LeProximo then advances through later rows of that
' same open result set. Salva writes back only the position, level and salary for CodPessoa.
' Results are reported through Retorno: 0 for success, 1 for no row, 2 for an error, and 45 from
' Salva when the person row is missing.
Option Strict Off
Option Explicit On
Friend Class o76SalarioPessoa
    Implements IDisposable

    ''' <summary>
    ''' The connection comes from the caller through BD; this class never opens or closes it, and
    ''' MontaSet and Salva run all their SQL on it.
    ''' </summary>
    Private mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Result set opened by MontaSet. It stays open between calls as the cursor that LeProximo
    ''' moves, until the next MontaSet or disposal.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Status of the last operation: 0 success, 1 no row or end of rows, 2 error, 45 person not
    ''' found by Salva.
    ''' </summary>
    Private mvarRetorno As Short
    Private mvarTipoBanco As Short

    Private mpffCodPessoa As Integer
    Private mpffCodCargo As String = ""
    Private mpffCodTabSalarial As String = ""
    Private mpffDtVigTabSal As Object
    Private mpffNivelSalarial As Short
    Private mpffCodClasse As String = ""
    Private mpffValorSalario As Double
    Private mpffNroRegistro As Integer
    Private mpffCodSindicato As String = ""
    Private mcrgDenominacao As String = ""

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mpffCodPessoa

        End Get
        Set(ByVal Value As Integer)
            mpffCodPessoa = Value

        End Set
    End Property
    Public Property CodCargo() As String
        Get
            CodCargo = mpffCodCargo

        End Get
        Set(ByVal Value As String)
            mpffCodCargo = Value

        End Set
    End Property
    Public Property CodTabSalarial() As String
        Get
            CodTabSalarial = mpffCodTabSalarial
        End Get
        Set(ByVal Value As String)
            mpffCodTabSalarial = Value
        End Set
    End Property
    Public ReadOnly Property CodSindicato() As String
        Get
            CodSindicato = mpffCodSindicato
        End Get
    End Property
    Public Property DtVigTabSal() As Object
        Get
            DtVigTabSal = mpffDtVigTabSal
        End Get
        Set(ByVal Value As Object)
            mpffDtVigTabSal = Value
        End Set
    End Property


    Public Property NivelSalarial() As Short
        Get
            NivelSalarial = mpffNivelSalarial

        End Get
        Set(ByVal Value As Short)
            mpffNivelSalarial = Value

        End Set
    End Property
    Public Property CodClasse() As String
        Get
            CodClasse = mpffCodClasse

        End Get
        Set(ByVal Value As String)
            mpffCodClasse = Value

        End Set
    End Property
    Public Property ValorSalario() As Double
        Get
            ValorSalario = mpffValorSalario

        End Get
        Set(ByVal Value As Double)
            mpffValorSalario = Value

        End Set
    End Property
    Public ReadOnly Property NroRegistro() As Integer
        Get
            NroRegistro = mpffNroRegistro

        End Get
    End Property
    Public ReadOnly Property CargoDenominacao() As String
        Get
            CargoDenominacao = mcrgDenominacao
        End Get
    End Property


#Region "Padrao"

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

    '** Leitura
    Public Sub MontaSet(ByVal pEmpCargo As String)
        ' Finds rows for the current CodPessoa whose position belongs to company pEmpCargo, so
        ' CodPessoa must be set first. Retorno ends as 0 when the first row was loaded, 1 when
        ' nothing matches, and 2 when there is no connection or an error occurs.
        Dim vSQL As String = ""

        On Error GoTo MontaSetErr

        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            ' The previous result set is left as it was in this case.
            mvarRetorno = 2
            Exit Sub
        End If

        ' The previous result set is closed and dropped, so LeProximo continues from the new query.
        If Not mvarDset Is Nothing Then
            If (mvarDset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then mvarDset.Close()
        End If
        mvarDset = Nothing

        vSQL = "SELECT pffCodPessoa,pffCodCargo,pffNivelSalarial,pffCodSindicato,"
        vSQL = vSQL & "pffValorSalario,pffNroRegistro, pffCodTabSalarial, C.Denominacao"
        vSQL = vSQL & " FROM PESSOA_FIS_FUNC, CES_CARGO C"
        ' mpffCodPessoa is an Integer, so it goes into the SQL unquoted; a person that was never
        ' set gives 0.
        vSQL = vSQL & " WHERE pffCodPessoa=" & mpffCodPessoa
        vSQL = vSQL & " AND pffCodCargo=C.CodCargo"
        ' Single quotes are doubled, so a company code O'X becomes 'O''X' inside the literal.
        vSQL = vSQL & " AND C.CodEmpresa='" & Replace(pEmpCargo, "'", "''") & "'"

        mvarDset = mvarCn.Execute(vSQL, , 0)

        ' When a row exists, Retorno is set by sMoveDados, not here.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        Else
            Call sMoveDados()
        End If


        Exit Sub

MontaSetErr:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
        Exit Sub
    End Sub

    Public Sub Salva()
        ' Updates an existing row only and never inserts. A missing row gives Retorno 45 and no
        ' UPDATE is run.
        Dim vSQL As String
        Dim vRs As ADODB.Recordset

        On Error GoTo SalvaErr

        vSQL = "SELECT pffCodPessoa FROM PESSOA_FIS_FUNC"
        vSQL = vSQL & " WHERE pffCodPessoa=" & mpffCodPessoa

        vRs = mvarCn.Execute(vSQL, , 0)
        If vRs.EOF Then
            vRs.Close()
            mvarRetorno = 45
            Exit Sub
        End If
        vRs.Close()

        vSQL = "UPDATE PESSOA_FIS_FUNC "
        vSQL = vSQL & " SET pffCodCargo='" & Replace(mpffCodCargo, "'", "''") & "'"
        vSQL = vSQL & ",pffNivelSalarial=" & mpffNivelSalarial
        ' The salary goes through oLib.CR_DesformatVlr on the way out, paired with the
        ' CR_fFormataValor call that sMoveDados applies on read.
        vSQL = vSQL & ",pffValorSalario=" & oLib.CR_DesformatVlr(mpffValorSalario)
        vSQL = vSQL & " WHERE pffCodPessoa=" & mpffCodPessoa
        mvarCn.Execute(vSQL)
        mvarRetorno = 0

SalvaSai:
        Exit Sub

SalvaErr:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
        mvarRetorno = 2
        ' Resume clears the error state before leaving through SalvaSai.
        Resume SalvaSai

    End Sub


#End Region

#Region "Funcoes/Procedimentos Privados"

    ''' <summary>
    ''' Copies the current row of mvarDset into the fields, mapping DBNull to 0 or an empty string,
    ''' then sets Retorno to 0. A missing or exhausted set gives 1 instead. The read-only
    ''' CodSindicato, NroRegistro and CargoDenominacao get their values only here.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo MoveDadosErr

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("pffCodPessoa").Value) Then
            mpffCodPessoa = 0
        Else
            mpffCodPessoa = mvarDset.Fields("pffCodPessoa").Value
        End If


        If IsDBNull(mvarDset.Fields("pffCodCargo").Value) Then
            mpffCodCargo = ""
        Else
            mpffCodCargo = mvarDset.Fields("pffCodCargo").Value
        End If

        If IsDBNull(mvarDset.Fields("pffNivelSalarial").Value) Then
            mpffNivelSalarial = 0
        Else
            mpffNivelSalarial = mvarDset.Fields("pffNivelSalarial").Value
        End If

        If IsDBNull(mvarDset.Fields("pffValorSalario").Value) Then
            mpffValorSalario = 0
        Else
            mpffValorSalario = oLib.CR_fFormataValor(mvarDset.Fields("pffValorSalario").Value)
        End If

        If IsDBNull(mvarDset.Fields("pffNroRegistro").Value) Then
            mpffNroRegistro = 0
        Else
            mpffNroRegistro = mvarDset.Fields("pffNroRegistro").Value
        End If

        ' Concatenating onto an empty string turns these two columns straight into Strings,
        ' without the IsDBNull branch used for the other columns.
        mpffCodSindicato = "" & mvarDset.Fields("pffCodSindicato").Value
        mcrgDenominacao = "" & mvarDset.Fields("Denominacao").Value

        'pffCodTabSalarial
        If IsDBNull(mvarDset.Fields("pffCodTabSalarial").Value) Then
            mpffCodTabSalarial = ""
        Else
            mpffCodTabSalarial = mvarDset.Fields("pffCodTabSalarial").Value
        End If

        mvarRetorno = 0

        Exit Sub


MoveDadosErr:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Moves to the next row of the set that MontaSet opened and loads it. Retorno 1 means there is
    ''' no set or no more rows, which lets callers end a read loop.
    ''' </summary>
    Public Sub LeProximo()

        ' Errors from MoveNext are ignored here; sMoveDados handles its own errors.
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        sMoveDados()


    End Sub
#End Region

#Region "Eventos da Classe"
    Private Sub Class_Initialize_VB6()

    End Sub

    ''' <summary>
    ''' Runs from both Dispose and Finalize. Because mvarDset is cleared, a later run skips the
    ''' Close.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        ' Close is not guarded by State here; Resume Next ignores any error from a set that is
        ' already closed.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Protected Overloads Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' After explicit disposal the finalizer is suppressed, so the garbage collector does not
        ' repeat the cleanup.
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is not consulted, so cleanup is the same on every path.
        Class_Terminate_VB6()
    End Sub
#End Region
End Class
