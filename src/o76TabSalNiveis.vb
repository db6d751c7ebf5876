' Reads and writes rows of CES_TABSAL_NIVEL through an ADODB connection. The caller sets the key
' properties (company, group, table, effective date, class, level), assigns BD and TipoBanco, and
' then calls a query or write method. Query methods copy the current row into the member fields,
' and every status is reported through Retorno. MontaSet, BuscaFaixasSalariais and BuscaNivel each
' fill the one shared recordset; each has its own reader (LeProximo, LeProximaFaixa,
' LeProximoNivel) that must advance it. Salva depends on BuscaChave having run first for the same
' key. Option Strict Off lets the "0 &" concatenations and "If pMaxC" below convert implicitly.
Option Strict Off
Option Explicit On
Friend Class o76TabSalNiveis
	Implements IDisposable
	
	''' <summary>
	''' Both flags are set by BuscaChave: mvarBuscaChave records that a lookup completed and
	''' mvarChaveExiste records whether the row was found. Salva reads the pair to choose between
	''' INSERT and UPDATE.
	''' </summary>
	Dim mvarChaveExiste As Boolean
	Dim mvarBuscaChave As Boolean
	''' <summary>
	''' The caller supplies this connection through BD and every statement runs on it. Dispose only
	''' drops the recordset, so the connection stays with whoever assigned it.
	''' </summary>
	Dim mvarCn As ADODB.Connection
	''' <summary>
	''' Shared cursor filled by MontaSet, BuscaFaixasSalariais or BuscaNivel. Only the matching
	''' reader should advance it, because each move helper reads different columns and a mismatch
	''' raises an error that sets Retorno to 2.
	''' </summary>
	Dim mvarDset As ADODB.Recordset
	''' <summary>
	''' Status codes used here: 0 means a row was loaded or the write ran, 1 means no row or the end
	''' of the cursor, 2 means an error. Salva also uses 15 (insert requested but the key exists)
	''' and 45 (update requested but the key is absent).
	''' </summary>
	Dim mvarRetorno As Short
	''' <summary>
	''' When True, MontaSet returns every class and level for the table and date. When False, it
	''' also filters on CodClasse and NroNivel, which narrows the result to one row.
	''' </summary>
	Dim mvarTotalSet As Boolean
	Dim mvarOrdemSet As Short
	''' <summary>
	''' The constructor sets this to -1. MontaSet and BuscaChave treat -1 as not configured and
	''' refuse to query.
	''' </summary>
	Dim mvarTipoBanco As Short
	Dim mCodEmpresa As String
	Dim mCodGrupo As String
	Dim mCodTabela As String
	Dim mDataVigencia As String
	Dim mCodClasse As String
	Dim mNroNivel As Short
	Dim mValorNivel As Double
	Dim mAdmissional As Short
	Dim mNomeCargo As String
    ''' <summary>
    ''' Only the value 1 changes MontaSet's ordering so that CodClasse sorts as a number instead of
    ''' as text.
    ''' </summary>
    Dim mvarClasseNumerica As Short
    Dim mCodCargo As String
    ''' <summary>
    ''' When 1, GetNroMaiorNivel and BuscaFaixasSalariais keep only header rows whose CodSindicato
    ''' equals mCodSindicato.
    ''' </summary>
    Dim mTabVincSind As Short
    Dim mCodSindicato As String


    Public WriteOnly Property CodSindicato() As String
        Set(ByVal Value As String)
            mCodSindicato = Value
        End Set
    End Property
    Public WriteOnly Property TabVincSind() As Short
        Set(ByVal Value As Short)
            mTabVincSind = Value
        End Set
    End Property
    Public WriteOnly Property ClasseNumerica() As Short
        Set(ByVal Value As Short)
            mvarClasseNumerica = Value
        End Set
    End Property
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
            ' Group, table and class codes are stored upper-cased, so filters built from them
            ' compare upper-case text. CodEmpresa and DataVigencia are stored as given.
            mCodGrupo = UCase(Value)
        End Set
    End Property
    Public Property CodTabela() As String
        Get
            CodTabela = mCodTabela
        End Get
        Set(ByVal Value As String)
            mCodTabela = UCase(Value)
        End Set
    End Property
    Public Property DataVigencia() As String
        Get
            DataVigencia = mDataVigencia
        End Get
        Set(ByVal Value As String)
            mDataVigencia = Value
        End Set
    End Property
    Public Property CodClasse() As String
        Get
            CodClasse = mCodClasse
        End Get
        Set(ByVal Value As String)
            mCodClasse = UCase(Value)
        End Set
    End Property
    Public Property NroNivel() As Short
        Get
            NroNivel = mNroNivel
        End Get
        Set(ByVal Value As Short)
            mNroNivel = Value
        End Set
    End Property
    Public Property ValorNivel() As Double
        Get
            ValorNivel = mValorNivel
        End Get
        Set(ByVal Value As Double)
            mValorNivel = Value
        End Set
    End Property
    Public Property Admissional() As Short
        Get
            Admissional = mAdmissional
        End Get
        Set(ByVal Value As Short)
            mAdmissional = Value
        End Set
    End Property

    Public ReadOnly Property NomeCargo() As String
        Get
            NomeCargo = mNomeCargo
        End Get
    End Property
    Public ReadOnly Property CodCargo() As String
        Get
            CodCargo = mCodCargo
        End Get
    End Property
    ''' <summary>
    ''' Assigning a connection also resets TotalSet to True. A caller that wants the single-row form
    ''' of MontaSet must set TotalSet = False after setting BD, not before.
    ''' </summary>
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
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
    ''' <summary>
    ''' Doubles each single quote so that a value can sit inside a quoted SQL literal, for example
    ''' D'AGUA becomes D''AGUA.
    ''' </summary>
    Private Function SqlTexto(ByVal pValor As String) As String
        SqlTexto = Replace(pValor, "'", "''")
    End Function
    ''' <summary>
    ''' Builds a SELECT on the level table for the current company, group, table and date, then
    ''' either narrows it to one class and level or orders all of its rows. The first row is loaded
    ''' into the fields. A missing connection or unset TipoBanco gives Retorno 2, and an empty
    ''' result gives Retorno 1.
    ''' </summary>
    Public Sub MontaSet()

        On Error GoTo TrataErro

        Dim mFind As String

        mFind = ""

        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", vbCritical, "Método: MontaSet", 1)
            mvarRetorno = 2
        Else
            ' The date literal below is formatted according to TipoBanco, so the query cannot be
            ' built while it is still -1.
            If mvarTipoBanco = -1 Then
                Call CR77Lib.oErr.CR_ExibeErros(1020, "", vbCritical, "Método: MontaSet", 1)
                mvarRetorno = 2
            Else
                ' Replaces the previous cursor, so any LeProximo loop over an earlier result ends
                ' here.
                mvarDset = Nothing
                mvarDset = New ADODB.Recordset

                mFind = "SELECT * FROM CES_TABSAL_NIVEL"

                mFind = mFind & " WHERE CodEmpresa =" & "'" & SqlTexto(mCodEmpresa) & "'"
                mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
                mFind = mFind & " AND CodTabela =" & "'" & SqlTexto(mCodTabela) & "'"
                mFind = mFind & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)

                ' mvarTotalSet decides the shape of the result: one key row, or every row ordered
                ' by class and level.
                If Not mvarTotalSet Then
                    mFind = mFind & " AND CodClasse =" & "'" & SqlTexto(mCodClasse) & "'"
                    mFind = mFind & " AND NroNivel = " & CStr(mNroNivel)
                Else
                    ' Numeric ordering matters for classes such as "2" and "10": as text "10"
                    ' sorts before "2", but with the cast 2 comes first. The SQL conversion
                    ' function is chosen by TipoBanco.
                    If mvarClasseNumerica = 1 Then
                        If mvarTipoBanco = 0 Then
                            mFind = mFind + " ORDER BY Val(CodClasse) ASC, NroNivel ASC"
                        ElseIf mvarTipoBanco = 1 Then
                            mFind = mFind + " ORDER BY TO_NUMBER(CodClasse) ASC, NroNivel ASC"
                        Else
                            ' The CAST form is also used when the login's BDClasse is 3 or 4,
                            ' whatever TipoBanco is. Otherwise TO_NUMBER is used.
                            If mvarTipoBanco = 2 Or CR77LibLogin.HSIS.BDClasse = 3 Or CR77LibLogin.HSIS.BDClasse = 4 Then
                                mFind = mFind + " ORDER BY Cast(CodClasse as int) ASC, NroNivel ASC"
                            Else
                                mFind = mFind + " ORDER BY TO_NUMBER(CodClasse) ASC, NroNivel ASC"
                            End If
                        End If

                    Else
                        mFind = mFind + " ORDER BY CodClasse,NroNivel"
                    End If

                End If

                mvarDset = mvarCn.Execute(mFind, , 0)

                ' An empty result leaves the previous field values untouched and only sets Retorno
                ' to 1.
                If mvarDset.EOF Then
                    mvarRetorno = 1
                Else
                    Call sMoveDados()
                End If

            End If
        End If

        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: MontaSet", 0)
        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Returns the largest level number in any active table (Ativa = 1) of the current company and
    ''' group. It returns 0 when nothing matches or an error occurs. It never sets Retorno.
    ''' </summary>
    Public Function GetNroMaiorNivel() As Short

        On Error GoTo TrataErro

        Dim mFind As String
        Dim mRs As ADODB.Recordset

        mFind = "SELECT Max(TN.NroNivel) AS N"
        GetNroMaiorNivel = 0

        ' The levels are joined to their effective-date row by all four key columns. The header is
        ' joined by company, group and table so that its union code can be used as a filter.
        mFind = mFind & " FROM CES_TABSAL_VIGENCIA TV,CES_TABSAL_NIVEL TN, CES_TABSAL_HEADER TH"
        mFind = mFind & " WHERE TV.CodEmpresa=TN.CodEmpresa"
        mFind = mFind & " AND TV.CodGrupo=TN.CodGrupo"
        mFind = mFind & " AND TV.CodTabela=TN.CodTabela"
        mFind = mFind & " AND TV.DataVigencia=TN.DataVigencia"

        mFind = mFind & " AND TV.CodEmpresa=TH.CodEmpresa"
        mFind = mFind & " AND TV.CodGrupo=TH.CodGrupo"
        mFind = mFind & " AND TV.CodTabela=TH.CodTabela"

        mFind = mFind & " AND TV.CodEmpresa='" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND TV.CodGrupo='" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND TV.Ativa=1"
        If mTabVincSind = 1 Then
            mFind = mFind & " AND TH.CodSindicato='" & SqlTexto(mCodSindicato) & "'"
        End If
        mRs = mvarCn.Execute(mFind, , 0)
        If mRs.EOF = False Then
            ' An aggregate without GROUP BY returns one row even when nothing matches. Prefixing
            ' "0" keeps that empty maximum at 0, while a value such as 7 becomes "07" and converts
            ' back to 7.
            GetNroMaiorNivel = 0 & mRs.Fields("n").Value
        End If

Sair:
        mRs = Nothing
        Exit Function

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "GetNroMaiorNível", 0)
        Resume Sair

    End Function
    ''' <summary>
    ''' Loads the code and effective date of the company and group's active table into CodTabela and
    ''' DataVigencia. Retorno is 0 when found, 1 when none is active and 2 on error. With no ORDER
    ''' BY, if several rows are active the first one the database returns is used.
    ''' </summary>
    Public Sub GetTabelaAtiva()

        On Error GoTo TrataErro

        Dim mFind As String
        Dim mRs As ADODB.Recordset

        mFind = "SELECT CodTabela, DataVigencia"
        mFind = mFind & " FROM CES_TABSAL_VIGENCIA"
        mFind = mFind & " WHERE CodEmpresa='" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND CodGrupo='" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND Ativa=1"

        mRs = mvarCn.Execute(mFind, , 0)
        If mRs.EOF = False Then
            ' These values are assigned directly to the fields, bypassing the upper-casing in the
            ' CodTabela setter.
            mCodTabela = mRs.Fields("CodTabela").Value
            mDataVigencia = mRs.Fields("DataVigencia").Value
            mvarRetorno = 0
        Else
            mvarRetorno = 1
        End If
Sair:
        mRs = Nothing
        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "GetTabelaAtiva", 0)
        mvarRetorno = 2
        Resume Sair

    End Sub
    ''' <summary>
    ''' Opens a cursor over every level of the active tables for the current company and group,
    ''' joined to each class's positions and their names. The first row goes into CodClasse,
    ''' NomeCargo, CodCargo, NroNivel and ValorNivel. Later rows are read with LeProximaFaixa.
    ''' </summary>
    Public Sub BuscaFaixasSalariais()
        On Error GoTo TrataErro

        Dim mFind As String

        mFind = "SELECT TN.CodClasse,C.Denominacao, C.CodCargo, TN.NroNivel, TN.ValorNivel"
        mFind = mFind & " FROM  CES_TABSAL_VIGENCIA TV, CES_TABSAL_NIVEL TN, CES_CLASSE_CARGO CC, CES_CARGO C, CES_TABSAL_HEADER TH"
        mFind = mFind & " WHERE TV.CodEmpresa = TN.CodEmpresa"
        mFind = mFind & " AND TV.CodGrupo= TN.CodGrupo"
        mFind = mFind & " AND TV.CodTabela= TN.CodTabela"
        mFind = mFind & " AND TV.DataVigencia= TN.DataVigencia"

        ' A class linked to several positions yields one row per position for each level, so the
        ' same level value can repeat with different CodCargo.
        mFind = mFind & " AND CC.CodClasse=TN.CodClasse"
        mFind = mFind & " AND CC.CodEmpresa= TN.CodEmpresa"
        mFind = mFind & " AND CC.CodGrupo= TN.CodGrupo"
        mFind = mFind & " AND CC.CodCargo=C.CodCargo"
        mFind = mFind & " AND C.CodEmpresa=CC.CodEmpresa"

        mFind = mFind & " AND TV.CodEmpresa=TH.CodEmpresa"
        mFind = mFind & " AND TV.CodGrupo=TH.CodGrupo"
        mFind = mFind & " AND TV.CodTabela=TH.CodTabela"

        mFind = mFind & " AND TV.CodEmpresa=" & "'" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND TV.CodGrupo=" & "'" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND TV.Ativa=1"
        If mTabVincSind = 1 Then
            mFind = mFind & " AND TH.CodSindicato='" & SqlTexto(mCodSindicato) & "'"
        End If
        ' Rows come grouped by class, then position, then level, so a reader can detect group
        ' changes by comparing codes.
        mFind = mFind + " ORDER BY TN.CodClasse, C.Denominacao, C.CodCargo, TN.NroNivel"
        mvarDset = mvarCn.Execute(mFind, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDadosFaixas()
        End If

Sair:
        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "BuscaFaixasSalariais", 0)
        mvarRetorno = 2
        Resume Sair

    End Sub
    ''' <summary>
    ''' Returns the number of distinct classes in pMaxC and the highest level in pMaxN for the
    ''' current table and date. The result is True only when at least one class exists and the
    ''' maximum row was read. For example, classes A, B and C with levels up to 5 give 3, 5 and
    ''' True.
    ''' </summary>
    Public Function GetMaxTamGrafico(ByRef pMaxC As Short, ByRef pMaxN As Short) As Boolean
        Dim mFind As String
        Dim mRs As ADODB.Recordset

        On Error GoTo TrataErro

        mFind = "SELECT DISTINCT CodClasse "
        GetMaxTamGrafico = False

        pMaxC = 0
        pMaxN = 0

        mFind = mFind & " FROM CES_TABSAL_NIVEL "
        mFind = mFind & " WHERE CodEmpresa='" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND CodTabela='" & SqlTexto(mCodTabela) & "'"
        mFind = mFind & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)

        mRs = mvarCn.Execute(mFind, , 0)
        ' The classes are counted by walking the cursor, not with COUNT, one increment per
        ' distinct CodClasse.
        Do While mRs.EOF = False
            pMaxC = pMaxC + 1
            mRs.MoveNext()
        Loop

        ' Under Option Strict Off any nonzero count is True, so the second query runs only when
        ' the table has classes.
        If pMaxC Then
            mFind = "SELECT Max(NroNivel)  As NV "
            mFind = mFind & " FROM CES_TABSAL_NIVEL "
            mFind = mFind & " WHERE CodEmpresa='" & SqlTexto(mCodEmpresa) & "'"
            mFind = mFind & " AND CodGrupo ='" & SqlTexto(mCodGrupo) & "'"
            mFind = mFind & " AND CodTabela='" & SqlTexto(mCodTabela) & "'"
            mFind = mFind & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)

            ' The first recordset is closed before the variable is reused for the maximum query.
            mRs.Close()
            mRs = mvarCn.Execute(mFind, , 0)
            If mRs.EOF = False Then
                pMaxN = 0 & mRs.Fields("NV").Value
                GetMaxTamGrafico = True
            End If
        End If

Sair:
        ' Runs on both the normal and the error path, and closes the recordset only if it was
        ' opened.
        If Not mRs Is Nothing AndAlso mRs.State = ADODB.ObjectStateEnum.adStateOpen Then mRs.Close()
        mRs = Nothing
        Exit Function

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Calc. Tamanho do Gráfico", 0)
        GetMaxTamGrafico = False
        Resume Sair

    End Function
    ''' <summary>
    ''' Returns the next free level number for the current class: the highest existing NroNivel plus
    ''' 1. For example, a maximum of 4 gives 5, and a class with no levels gives a NULL maximum,
    ''' which becomes "0" and then 1. It returns -1 on error.
    ''' </summary>
    Public Function ProximoNivel() As Short

        On Error GoTo TrataErro

        Dim mFind As String
        Dim mRs As ADODB.Recordset

        mFind = "SELECT MAX(NroNivel) AS MAXIMO FROM CES_TABSAL_NIVEL"

        mFind = mFind & " WHERE CodEmpresa =" & "'" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND CodTabela =" & "'" & SqlTexto(mCodTabela) & "'"
        mFind = mFind & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
        mFind = mFind & " AND CodClasse =" & "'" & SqlTexto(mCodClasse) & "'"

        mRs = mvarCn.Execute(mFind, , 0)
        If mRs.EOF Then
            ProximoNivel = 1
        Else
            ProximoNivel = (0 & mRs.Fields("Maximo").Value) + 1
        End If

Sair:
        mRs = Nothing
        Exit Function

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: ProximoNivel", 0)
        ProximoNivel = -1
        Resume Sair
    End Function
    ''' <summary>
    ''' Checks whether the row with the full key (including class and level) exists, and records the
    ''' result for Salva. The recordset is used only for its EOF test and is not kept.
    ''' </summary>
    Public Function BuscaChave() As Boolean

        On Error GoTo TrataErro

        Dim mFind As String

        mFind = ""

        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", vbCritical, "Método: BuscaChave", 1)
            mvarRetorno = 2
        Else
            ' In this branch neither Retorno nor mvarBuscaChave changes, so a following Salva
            ' still reports error 1024 unless an earlier lookup set the flag.
            If mvarTipoBanco = -1 Then
                Call CR77Lib.oErr.CR_ExibeErros(1020, "", vbCritical, "Método: BuscaChave", 1)
            Else
                mFind = "SELECT * FROM CES_TABSAL_NIVEL"

                mFind = mFind & " WHERE "
                mFind = mFind & " CodEmpresa =" & "'" & SqlTexto(mCodEmpresa) & "'"
                mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
                mFind = mFind & " AND CodTabela =" & "'" & SqlTexto(mCodTabela) & "'"
                mFind = mFind & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
                mFind = mFind & " AND CodClasse =" & "'" & SqlTexto(mCodClasse) & "'"
                mFind = mFind & " AND NroNivel = " & CStr(mNroNivel)

                If mvarCn.Execute(mFind, , 0).EOF Then
                    mvarChaveExiste = False
                    BuscaChave = False
                Else
                    mvarChaveExiste = True
                    BuscaChave = True
                End If

                mvarBuscaChave = True

            End If
        End If

Sair:
        Exit Function

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: BuscaChave", 0)
        mvarBuscaChave = False
        BuscaChave = False
        Resume Sair

    End Function
    ''' <summary>
    ''' Writes the current fields. pModo 1 asks for an insert and any other value asks for an
    ''' update. The decision is checked against the last BuscaChave result, and Retorno ends as 0,
    ''' 2, 15 or 45.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        On Error GoTo TrataErro

        Dim mFind As String
        Dim mMode As Short

        mFind = ""

        If Not mvarBuscaChave Then
            Call CR77Lib.oErr.CR_ExibeErros(1024, "", vbCritical, "Método: Salva", 1)
            mvarRetorno = 2
        Else
            ' Key absent with mode 1 gives INSERT; key absent otherwise gives 45. Key present with
            ' mode 1 gives 15; key present otherwise gives UPDATE. The codes 15 and 45 return
            ' without running any SQL.
            If Not mvarChaveExiste Then
                Select Case pModo
                    Case 1
                        mMode = 1
                    Case Else
                        mvarRetorno = 45
                        Exit Sub
                End Select
            Else
                Select Case pModo
                    Case 1
                        mvarRetorno = 15
                        Exit Sub
                    Case Else
                        mMode = 0
                End Select
            End If

' Target of the retry in the error handler, so the statement is rebuilt from the current fields
' and run again.
L_Salva_1:
            If mMode = 1 Then
                mFind = "INSERT INTO CES_TABSAL_NIVEL("
                mFind = mFind & "CodEmpresa,"
                mFind = mFind & "CodGrupo,"
                mFind = mFind & "CodTabela,"
                mFind = mFind & "DataVigencia,"
                mFind = mFind & "CodClasse,"
                mFind = mFind & "NroNivel,"
                mFind = mFind & "ValorNivel,"
                mFind = mFind & "Admissional)"
                mFind = mFind & " VALUES ("
                mFind = mFind & "'" & SqlTexto(mCodEmpresa) & "',"
                mFind = mFind & "'" & SqlTexto(mCodGrupo) & "',"
                mFind = mFind & "'" & SqlTexto(mCodTabela) & "',"
                ' A blank date is written as SQL NULL. Otherwise the insert uses
                ' CR_FormatDataEdit, while the WHERE clauses elsewhere use CR_FormatData.
                If Trim(mDataVigencia) = "" Then
                    mFind = mFind & "NULL,"
                Else
                    mFind = mFind & CR77Lib.oLib.CR_FormatDataEdit(mDataVigencia, mvarTipoBanco, "") & ","
                End If
                mFind = mFind & "'" & SqlTexto(mCodClasse) & "',"
                mFind = mFind & CStr(mNroNivel) & ","
                mFind = mFind & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorNivel)) & ","
                mFind = mFind & CStr(mAdmissional) & ")"
            Else
                ' Only ValorNivel and Admissional change. The six key columns identify the row and
                ' are never updated.
                mFind = "UPDATE CES_TABSAL_NIVEL SET "
                mFind = mFind & "ValorNivel =" & CR77Lib.oLib.CR_DesformatVlr(CStr(mValorNivel)) & ","
                mFind = mFind & "Admissional=" & CStr(mAdmissional)
                mFind = mFind & " WHERE "
                mFind = mFind & " CodEmpresa =" & "'" & SqlTexto(mCodEmpresa) & "'"
                mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
                mFind = mFind & " AND CodTabela =" & "'" & SqlTexto(mCodTabela) & "'"
                mFind = mFind & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
                mFind = mFind & " AND CodClasse =" & "'" & SqlTexto(mCodClasse) & "'"
                mFind = mFind & " AND NroNivel = " & CStr(mNroNivel)
            End If


            mvarCn.Execute(mFind)

            mvarRetorno = 0

        End If

L_Salva_2:
        Exit Sub

TrataErro:

        ' When the error display returns 4, execution jumps back to L_Salva_1 and tries the write
        ' again. Any other answer sets Retorno to 2 and leaves.
        If CShort(CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: Salva", 0)) = 4 Then Resume L_Salva_1

        mvarRetorno = 2
        Resume L_Salva_2

    End Sub
    ''' <summary>
    ''' Copies the cursor's current row into the fields that MontaSet uses, turning NULL text into
    ''' "" and NULL numbers into 0. Retorno is 0 when a row was copied and 1 when there was no
    ''' cursor or row.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo TrataErro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else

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
                If IsDBNull(mvarDset.Fields("DataVigencia").Value) Then
                    mDataVigencia = ""
                Else
                    mDataVigencia = mvarDset.Fields("DataVigencia").Value
                End If
                If IsDBNull(mvarDset.Fields("CodClasse").Value) Then
                    mCodClasse = ""
                Else
                    mCodClasse = mvarDset.Fields("CodClasse").Value
                End If
                If IsDBNull(mvarDset.Fields("NroNivel").Value) Then
                    mNroNivel = 0
                Else
                    mNroNivel = CShort(mvarDset.Fields("NroNivel").Value)
                End If
                If IsDBNull(mvarDset.Fields("ValorNivel").Value) Then
                    mValorNivel = 0
                Else
                    mValorNivel = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("ValorNivel").Value)
                End If
                If IsDBNull(mvarDset.Fields("Admissional").Value) Then
                    mAdmissional = 0
                Else
                    mAdmissional = CShort(mvarDset.Fields("Admissional").Value)
                End If

                mvarRetorno = 0

            End If
        End If

        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: MoveDados", 0)

        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Copies the current row of the BuscaFaixasSalariais cursor. There are no NULL checks here, so
    ''' a NULL in any of these columns raises an error and Retorno becomes 2.
    ''' </summary>
    Private Sub sMoveDadosFaixas()

        On Error GoTo TrataErro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else

                mCodClasse = mvarDset.Fields("CodClasse").Value
                mNomeCargo = mvarDset.Fields("Denominacao").Value
                mNroNivel = CShort(mvarDset.Fields("NroNivel").Value)
                mValorNivel = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("ValorNivel").Value)
                mCodCargo = mvarDset.Fields("CodCargo").Value
                mvarRetorno = 0
            End If
        End If

        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: MoveDadosFaixas", 0)

        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Deletes every level of the current class in the current table and date; NroNivel is not
    ''' used. Retorno is 0 even when no row matched.
    ''' </summary>
    Public Sub ExcluiNiveis()

        Dim mFind As String = ""

        On Error GoTo TrataErro

        mFind = "DELETE FROM CES_TABSAL_NIVEL"

        mFind = mFind & " WHERE "
        mFind = mFind & " CodEmpresa =" & "'" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND CodTabela =" & "'" & SqlTexto(mCodTabela) & "'"
        mFind = mFind & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
        mFind = mFind & " AND CodClasse =" & "'" & SqlTexto(mCodClasse) & "'"

        mvarCn.Execute(mFind)

        mvarRetorno = 0

        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: Exclui", 0)

        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Deletes the single level row matching the full key. Like ExcluiNiveis, it reports 0 whether
    ''' or not a row existed.
    ''' </summary>
    Public Sub Exclui()

        Dim mFind As String = ""

        On Error GoTo TrataErro

        mFind = "DELETE FROM CES_TABSAL_NIVEL"

        mFind = mFind & " WHERE "
        mFind = mFind & " CodEmpresa =" & "'" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind & " AND CodTabela =" & "'" & SqlTexto(mCodTabela) & "'"
        mFind = mFind & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
        mFind = mFind & " AND CodClasse =" & "'" & SqlTexto(mCodClasse) & "'"
        mFind = mFind & " AND NroNivel = " & CStr(mNroNivel)

        mvarCn.Execute(mFind)

        mvarRetorno = 0

        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: Exclui", 0)

        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Advances the MontaSet cursor and loads the next row. Because On Error Resume Next is on, a
    ''' failure in MoveNext leaves Retorno unchanged, and a loop should stop on Retorno 1.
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
                Call sMoveDados()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same stepping pattern as LeProximo, but for the cursor opened by BuscaFaixasSalariais.
    ''' </summary>
    Public Sub LeProximaFaixa()

        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                Call sMoveDadosFaixas()
            End If
        End If

    End Sub
    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Starts with no connection or cursor, empty codes and TipoBanco -1, so the caller must assign
    ''' BD and TipoBanco before any query.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarChaveExiste = False
        mvarBuscaChave = False
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        mCodEmpresa = ""
        mCodGrupo = ""
        mCodTabela = ""
        mCodClasse = ""
        mNomeCargo = ""
        mCodCargo = ""
        mCodSindicato = ""
        Class_Initialize_VB6()
    End Sub
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        mvarDset = Nothing

    End Sub
    ''' <summary>
    ''' Releases the recordset reference and skips finalization. The connection assigned through BD
    ''' is not closed here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The disposing flag is ignored: both paths only drop the shared recordset.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
    ''' <summary>
    ''' Advances the BuscaNivel cursor and loads only NroNivel from the next row.
    ''' </summary>
    Public Sub LeProximoNivel()

        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                Call sMoveNivel()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads NroNivel from the current row, the only column the BuscaNivel query returns.
    ''' </summary>
    Private Sub sMoveNivel()

        On Error GoTo TrataErro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else

                mNroNivel = CShort(mvarDset.Fields("NroNivel").Value)

                mvarRetorno = 0

            End If
        End If

        Exit Sub

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: MoveNivel", 0)

        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Lists the distinct level numbers used by the company and group across all tables and dates
    ''' in ascending order, and loads the first into NroNivel. Later levels come from
    ''' LeProximoNivel. No value is assigned to the function result; the outcome is reported through
    ''' NroNivel and Retorno.
    ''' </summary>
    Public Function BuscaNivel() As Object

        Dim mFind As String

        On Error GoTo TrataErro

        mFind = "SELECT DISTINCT NroNivel "
        mFind = mFind & " FROM CES_TABSAL_NIVEL "
        mFind = mFind & " WHERE CodEmpresa=" & "'" & SqlTexto(mCodEmpresa) & "'"
        mFind = mFind & " AND CodGrupo =" & "'" & SqlTexto(mCodGrupo) & "'"
        mFind = mFind + " ORDER BY NroNivel "

        mvarDset = mvarCn.Execute(mFind, , 0)
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Function
        End If

        Call sMoveNivel()

Sair:
        Exit Function

TrataErro:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Busca Níveis", 0)
        mvarRetorno = 2
        Resume Sair

    End Function
End Class
