' Selects one company's employees that match a set of optional filters, and writes adjustment
' records into CES_LOG_REAJUSTE. The caller sets the connection, company, adjustment identifier,
' OpcaoReaj1 to OpcaoReaj6 and their filter values. Inicializa then clears that company's log for
' the identifier, opens the filtered query and loads the first row into RCodPessoa, RNroMatric and
' RValorSalario, and LeProximo advances that same recordset. NroRegistros counts with the same
' filters. EscreveLog inserts one log row from the values held in the fields, and LimpaLog clears
' the whole company's log. Retorno is 0 on success, 1 when no rows are left and 2 on error.
Option Strict Off
Option Explicit On
Imports VBLibrary
Friend Class o76ReajIndependente
    Implements System.IDisposable

    'Classe de acesso aos dados de reajuste independente

    Private mvarCn As ADODB.Connection = Nothing 'local copy
    Private mvarDset As ADODB.Recordset = Nothing
    Private mvarRetorno As Short
    Private mvarTipoBanco As Short

    ''' <summary>
    ''' Each switch turns on one filter only when it is exactly 1, in this order: filial, sindicato
    ''' list, cargo list, salary type, person type list and lotação list.
    ''' </summary>
    Private mvarOpcaoReaj1 As Short
    Private mvarOpcaoReaj2 As Short
    Private mvarOpcaoReaj3 As Short
    Private mvarOpcaoReaj4 As Short
    Private mvarOpcaoReaj5 As Short
    Private mvarOpcaoReaj6 As Short

    Private mCodEmpresa As String = ""
    Private mCodIdentReaj As String = ""
    ''' <summary>
    ''' Shared by CodPessoa and RCodPessoa, and overwritten by sMoveDados from each row. EscreveLog
    ''' therefore logs the current row's person unless the caller sets it afterwards.
    ''' </summary>
    Private mCodPessoa As Integer

    Private mCodClasse As String = ""
    Private mNivelAnterior As Short
    Private mValorAnterior As Double
    Private mNivelAtual As Short
    Private mValorAtual As Double
    Private mVariacao As Double

    Private mvarNroFilial As Short
    ''' <summary>
    ''' CodSindicato, CodCargo, TipoPessoa and CodLotac hold comma-separated lists. Each item
    ''' becomes one equality test inside a parenthesised OR group.
    ''' </summary>
    Private mvarCodSindicato As String = ""
    Private mvarCodCargo As String = ""
    Private mvarTpSal As String = ""

    Private mNroMatrExt As Integer
    Private mValorSalario As Double
    Private mNroRegistro As Integer

    ''' <summary>
    ''' Held as Object and compared late-bound with "", so when it is unset or empty no
    ''' admission-date filter is added.
    ''' </summary>
    Private mvarDataAdmissao As Object
    Private mvarTpPessoa As String = ""
    Private mvarCodLotac As String = ""

    Public WriteOnly Property DataAdmissao() As Object
        Set(ByVal value As Object)
            mvarDataAdmissao = value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal value As String)
            mCodEmpresa = value
        End Set
    End Property

    Public Property CodIdentReaj() As String
        Get
            CodIdentReaj = mCodIdentReaj
        End Get
        Set(ByVal value As String)
            mCodIdentReaj = value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal value As Integer)
            mCodPessoa = value
        End Set
    End Property

    Public WriteOnly Property CodClasse() As String
        Set(ByVal value As String)
            mCodClasse = value
        End Set
    End Property

    Public Property NivelAnterior() As Short
        Get
            NivelAnterior = mNivelAnterior
        End Get
        Set(ByVal value As Short)
            mNivelAnterior = value
        End Set
    End Property

    Public WriteOnly Property ValorAnterior() As Double
        Set(ByVal value As Double)
            mValorAnterior = value
        End Set
    End Property

    Public WriteOnly Property NivelAtual() As Short
        Set(ByVal value As Short)
            mNivelAtual = value
        End Set
    End Property

    Public WriteOnly Property ValorAtual() As Double
        Set(ByVal value As Double)
            mValorAtual = value
        End Set
    End Property

    Public WriteOnly Property Variacao() As Double
        Set(ByVal value As Double)
            mVariacao = value
        End Set
    End Property

    Public WriteOnly Property NroFilial() As Short
        Set(ByVal value As Short)
            mvarNroFilial = value
        End Set
    End Property
    Public WriteOnly Property CodSindicato() As String
        Set(ByVal value As String)
            mvarCodSindicato = value
        End Set
    End Property
    Public WriteOnly Property CodLotac() As String
        Set(ByVal value As String)
            mvarCodLotac = value
        End Set
    End Property
    Public WriteOnly Property TipoSalario() As String
        Set(ByVal value As String)
            mvarTpSal = value
        End Set
    End Property
    Public WriteOnly Property TipoPessoa() As String
        Set(ByVal value As String)
            mvarTpPessoa = value
        End Set
    End Property
    Public WriteOnly Property CodCargo() As String
        Set(ByVal value As String)
            mvarCodCargo = value
        End Set
    End Property
    Public WriteOnly Property OpcaoReaj1() As Short
        Set(ByVal value As Short)
            mvarOpcaoReaj1 = value
        End Set
    End Property
    Public WriteOnly Property OpcaoReaj2() As Short
        Set(ByVal value As Short)
            mvarOpcaoReaj2 = value
        End Set
    End Property
    Public WriteOnly Property OpcaoReaj3() As Short
        Set(ByVal value As Short)
            mvarOpcaoReaj3 = value
        End Set
    End Property
    Public WriteOnly Property OpcaoReaj4() As Short
        Set(ByVal value As Short)
            mvarOpcaoReaj4 = value
        End Set
    End Property
    Public WriteOnly Property OpcaoReaj5() As Short
        Set(ByVal value As Short)
            mvarOpcaoReaj5 = value
        End Set
    End Property
    Public WriteOnly Property OpcaoReaj6() As Short
        Set(ByVal value As Short)
            mvarOpcaoReaj6 = value
        End Set
    End Property

    Public ReadOnly Property RNroMatric() As Integer
        Get
            RNroMatric = mNroMatrExt
        End Get
    End Property

    Public Property RCodPessoa() As Integer
        Get
            RCodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property

    Public ReadOnly Property RNroRegistro() As Integer
        Get
            RNroRegistro = mNroRegistro
        End Get
    End Property

    Public ReadOnly Property RCodClasse() As String
        Get
            RCodClasse = mCodClasse
        End Get
    End Property

    Public Property RValorSalario() As Double
        Get
            RValorSalario = mValorSalario
        End Get
        Set(ByVal Value As Double)
            mValorSalario = Value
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
        Set(ByVal value As Short)
            mvarTipoBanco = value
        End Set
    End Property

    Public Sub Inicializa()
        ' DESCRICAO: Abre o recordset com o select de reajuste
        ' ENTRADAS :
        ' SAIDAS   :

        On Error GoTo Erro_Inicializa

        Dim sSQL, sItem, sLotac As String
        Dim sPessoa As String
        Dim sCargo As String
        Dim lPosIni, lPosFin As Short

        sLotac = ""
        sItem = ""
        sPessoa = ""
        sCargo = ""

        ' Without a connection it shows error 1002 and stops with Retorno 2, before touching the
        ' log or any recordset.
        If mvarCn Is Nothing Then
            Dim iResult As Short
            iResult = oErr.CR_ExibeErros(1002, "", vbCritical, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' A recordset left from an earlier call is closed first, so Inicializa can be called again
        ' to restart the selection.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        ' Log rows for this company and adjustment identifier are deleted before the selection, so
        ' a new run replaces the earlier log. The delete happens even if the query below later
        ' fails.
        sSQL = "DELETE FROM CES_LOG_REAJUSTE  "
        ' Each text value is placed inside quotes with single quotes doubled, the same pattern
        ' used for every string in this class except in EscreveLog.
        sSQL = sSQL & " WHERE CodEmpresa='" & Replace(mCodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " AND CodIdentReaj='" & Replace(mCodIdentReaj, "'", "''") & "'"
        mvarCn.Execute(sSQL)

        ' The base selection joins the four tables on the person code. It keeps rows for the
        ' company with mteCandidato 0, mteUltSituacao other than '3' and pffNivelSalarial 0.
        sSQL = "SELECT M.*, P.pffValorSalario"
        sSQL = sSQL & " FROM MATRICULA_EXTERNA M, PESSOA_FIS_FUNC P, " & " PESSOA_FUNC F, PESSOA_PESS PE   " & " WHERE M.mteCodPessoa = P.pffCodPessoa" & " AND P.pffCodPessoa = F.pfuCodPessoa" & " AND P.pffCodPessoa = PE.pesCodPessoa" & " AND M.mteCodEmpresa='" & Replace(mCodEmpresa, "'", "''") & "'" & " AND M.mteCandidato=0 " & " AND M.mteUltSituacao<>'3'" & " AND P.pffNivelSalarial=0"


        ' Applied only when the switch is 1 and a nonzero filial is set; filial 0 adds no filter.
        If mvarOpcaoReaj1 = 1 And mvarNroFilial <> 0 Then
            sSQL = sSQL & " AND M.mteNroFilial=" & mvarNroFilial
        End If

        ' Splits CodSindicato on commas. For "01,02", the first pass finds the comma at 3, takes
        ' "01" and opens " AND (P.pffCodSindicato='01'". The second pass finds no comma from 4,
        ' takes "02", appends the OR test and sets lPosFin to the length 5. The third pass starts
        ' at 6, gets an empty tail and exits, so a trailing comma adds nothing.
        If mvarOpcaoReaj2 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarCodSindicato, ",")
                If lPosFin = 0 Then
                    sItem = Mid(mvarCodSindicato, lPosIni)
                    If sItem = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarCodSindicato)
                Else
                    sItem = Mid(mvarCodSindicato, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    sSQL = sSQL & " AND (P.pffCodSindicato='" & Replace(sItem, "'", "''") & "'"
                Else
                    sSQL = sSQL & " OR P.pffCodSindicato='" & Replace(sItem, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            ' Closes the group only if the loop moved past position 1, meaning at least one item
            ' opened it; an empty list adds no sindicato filter.
            If lPosIni > 1 Then sSQL = sSQL & ")"
        End If

        ' Same splitting for the cargo list, OR-ing matches on P.pffCodCargo. The TipoPessoa and
        ' CodLotac blocks below follow the same pattern.
        If mvarOpcaoReaj3 = 1 Then
            lPosIni = 1
            Do

                lPosFin = InStr(lPosIni, mvarCodCargo, ",")

                If lPosFin = 0 Then
                    sCargo = Mid(mvarCodCargo, lPosIni)
                    If sCargo = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarCodCargo)
                Else
                    sCargo = Mid(mvarCodCargo, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    sSQL = sSQL & " AND (P.pffCodCargo='" & Replace(sCargo, "'", "''") & "'"
                Else
                    sSQL = sSQL & " OR P.pffCodCargo='" & Replace(sCargo, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            sSQL = sSQL & ")"
        End If

        ' TipoSalario is a single value compared directly, not a list.
        If mvarOpcaoReaj4 = 1 Then
            sSQL = sSQL & " AND F.pfuTipoSalario='" & Replace(mvarTpSal, "'", "''") & "'"
        End If

        If mvarOpcaoReaj5 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarTpPessoa, ",")
                If lPosFin = 0 Then
                    sPessoa = Mid(mvarTpPessoa, lPosIni)
                    If sPessoa = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarTpPessoa)
                Else
                    sPessoa = Mid(mvarTpPessoa, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    sSQL = sSQL & " AND (PE.pesTipoPessoa='" & Replace(sPessoa, "'", "''") & "'"
                Else
                    sSQL = sSQL & " OR PE.pesTipoPessoa='" & Replace(sPessoa, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            sSQL = sSQL & ")"
        End If

        If mvarOpcaoReaj6 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarCodLotac, ",")
                If lPosFin = 0 Then
                    sLotac = Mid(mvarCodLotac, lPosIni)
                    If sLotac = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarCodLotac)
                Else
                    sLotac = Mid(mvarCodLotac, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    sSQL = sSQL & " AND (F.pfuCodLotacao='" & Replace(sLotac, "'", "''") & "'"
                Else
                    sSQL = sSQL & " OR F.pfuCodLotacao='" & Replace(sLotac, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            sSQL = sSQL & ")"
        End If
        If mvarDataAdmissao <> "" Then
            ' TipoBanco is passed to oLib.CR_FormatData together with the date text, so it should
            ' be set before this call.
            sSQL = sSQL & " AND F.pfuDtInicioContrato <= " & oLib.CR_FormatData(CStr(mvarDataAdmissao), mvarTipoBanco)
        End If

        ' Ordering by external registration number sets the order in which LeProximo walks the
        ' employees.
        sSQL = sSQL & " ORDER BY M.mteNroMatrExterno"

        mvarDset = mvarCn.Execute(sSQL, , 0)

        ' An empty result sets Retorno to 1 and leaves the previous row's values in the fields.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' sMoveDados sets Retorno to 0 on success, so this method has no separate success
        ' assignment.
        sMoveDados()

        Exit Sub

Erro_Inicializa:
        ' Errors go to oErr.CR_TrataErros rather than CR_ExibeErros, then Retorno becomes 2.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Inicializa")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Deletes every log row of the company whatever the adjustment identifier, unlike the delete
    ''' inside Inicializa, which also matches CodIdentReaj.
    ''' </summary>
    Public Sub LimpaLog()
        On Error GoTo Erro_Exclui

        Dim sSQL As String

        If mvarCn Is Nothing Then
            Dim iResult As Short
            iResult = oErr.CR_ExibeErros(1002, "", vbCritical, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        sSQL = "DELETE FROM CES_LOG_REAJUSTE "
        sSQL = sSQL & " WHERE CodEmpresa='" & Replace(mCodEmpresa, "'", "''") & "'"
        mvarCn.Execute(sSQL)

        mvarRetorno = 0
        Exit Sub

Erro_Exclui:
        Dim iResult2 As Short
        iResult2 = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: Exclui", 0)
        mvarRetorno = 2

    End Sub

    Public Sub EscreveLog()
        'GRAVA UM REGISTRO COM AS ALTERACOES QUE FORAM FEITAS

        On Error GoTo Erro_SalvaLog

        Dim sSQL As String

        ' Every value comes from the fields as they are at call time. Person code, levels and
        ' amounts come from whatever the caller set through the write-only properties or from the
        ' row sMoveDados loaded last.
        sSQL = "INSERT INTO CES_LOG_REAJUSTE("
        sSQL = sSQL & "CodEmpresa,"
        sSQL = sSQL & "CodIdentReaj,"
        sSQL = sSQL & "CodPessoa,"
        sSQL = sSQL & "CodClasse,"
        sSQL = sSQL & "NivelAnterior,"
        sSQL = sSQL & "ValorAnterior,"
        sSQL = sSQL & "NivelAtual,"
        sSQL = sSQL & "ValorAtual,"
        sSQL = sSQL & "Variacao)"
        sSQL = sSQL & " VALUES ("
        ' Values are wrapped in the $[ ], % and # markers rather than quoted here. The statement
        ' is only executed after oSQL.CR_Traduz has processed it.
        sSQL = sSQL & "$[" & mCodEmpresa & "],"
        sSQL = sSQL & "$[" & mCodIdentReaj & "],"
        sSQL = sSQL & "%" & CStr(mCodPessoa) & ","
        sSQL = sSQL & "$[" & mCodClasse & "],"
        sSQL = sSQL & "%" & CStr(mNivelAnterior) & ","
        sSQL = sSQL & "#" & CStr(mValorAnterior) & ","
        sSQL = sSQL & "%" & CStr(mNivelAtual) & ","
        sSQL = sSQL & "#" & CStr(mValorAtual) & ","
        sSQL = sSQL & "#" & CStr(mVariacao) & ")"

        With oSQL
            ' When translation succeeds, the text read from CR_SQLGerado is what gets executed.
            ' When it fails, the message and generated text are shown with code 1019, nothing is
            ' inserted and Retorno becomes 2.
            If .CR_Traduz(sSQL, False) Then
                mvarCn.Execute(.CR_SQLGerado)
            Else
                Dim iResult As Short
                iResult = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, vbCritical, "Método: EscreveLog", 0)
                mvarRetorno = 2
                Exit Sub
            End If
        End With

        mvarRetorno = 0

Sai_SalvaLog:
        Exit Sub

Erro_SalvaLog:
        Dim iResult2 As Short
        iResult2 = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: EscreveLog", 0)
        mvarRetorno = 2
        ' Resume Sai_SalvaLog clears the error state and leaves through the common exit, keeping
        ' Retorno at 2.
        Resume Sai_SalvaLog

    End Sub

    ''' <summary>
    ''' Copies the current row into the fields read by RCodPessoa, RNroMatric and RValorSalario. A
    ''' null person code or salary becomes 0, while mteNroMatrExterno is assigned directly.
    ''' </summary>
    Private Sub sMoveDados()
        ' DESCRIÇÃO:
        ' ENTRADAS : 
        ' SAIDAS   :

        On Error GoTo Erro_MoveDados

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("mteCodPessoa").Value) Then
            mCodPessoa = 0
        Else
            mCodPessoa = mvarDset.Fields("mteCodPessoa").Value
        End If
        mNroMatrExt = mvarDset.Fields("mteNroMatrExterno").Value
        If IsDBNull(mvarDset.Fields("pffValorSalario").Value) Then
            mValorSalario = 0
        Else
            ' The salary is passed through oLib.CR_fFormataValor before being stored as a Double.
            mValorSalario = oLib.CR_fFormataValor(mvarDset.Fields("pffValorSalario").Value)
        End If

        mvarRetorno = 0

        Exit Sub

Erro_MoveDados:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Retorno becomes 1 when no recordset is open or the last row has been passed; otherwise
    ''' sMoveDados sets it. Calling this before Inicializa therefore just returns 1.
    ''' </summary>
    Public Sub LeProximo()
        'MOVE OS DADOS DO PROXIMO REGISTRO PARA AS PROPERTIES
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

    ''' <summary>
    ''' Repeats every filter of Inicializa over the same tables without aliases, so the count
    ''' matches the rows Inicializa will walk. A filter changed in one method must be changed the
    ''' same way in the other.
    ''' </summary>
    Public Function NroRegistros() As Integer
        'Calcula o numero de registros do recordset

        On Error GoTo Erro_Nro

        Dim SQL, sLotac As String
        Dim Rst As ADODB.Recordset

        Dim sItem, sPessoa, sCargo As String
        Dim lPosIni, lPosFin As Short

        NroRegistros = 0

        ' Count of mteCodPessoa excludes rows where that column is null, following standard SQL
        ' COUNT semantics.
        SQL = "SELECT Count(mteCodPessoa) AS C"
        SQL = SQL & " FROM MATRICULA_EXTERNA, PESSOA_FIS_FUNC, " & " PESSOA_FUNC, " & " PESSOA_PESS"
        SQL = SQL & " WHERE mteCodPessoa = pffCodPessoa"
        SQL = SQL & " AND pffCodPessoa = pfuCodPessoa"
        SQL = SQL & " AND pfuCodPessoa = pesCodPessoa"
        SQL = SQL & " AND mteCodEmpresa='" & Replace(mCodEmpresa, "'", "''") & "'" & " AND mteCandidato=0 " & " AND mteUltSituacao<>'3'" & " AND pffNivelSalarial=0"


        If mvarOpcaoReaj1 = 1 And mvarNroFilial <> 0 Then
            SQL = SQL & " AND mteNroFilial=" & mvarNroFilial
        End If


        If mvarOpcaoReaj2 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarCodSindicato, ",")
                If lPosFin = 0 Then
                    sItem = Mid(mvarCodSindicato, lPosIni)
                    If sItem = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarCodSindicato)
                Else
                    sItem = Mid(mvarCodSindicato, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    SQL = SQL & " AND (pffCodSindicato='" & Replace(sItem, "'", "''") & "'"
                Else
                    SQL = SQL & " OR pffCodSindicato='" & Replace(sItem, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            ' As in Inicializa, the sindicato group is closed only if at least one item opened it.
            If lPosIni > 1 Then SQL = SQL & ")"
        End If
        If mvarOpcaoReaj3 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarCodCargo, ",")
                If lPosFin = 0 Then
                    sCargo = Mid(mvarCodCargo, lPosIni)
                    If sCargo = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarCodCargo)
                Else
                    sCargo = Mid(mvarCodCargo, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    SQL = SQL & " AND (pffCodCargo='" & Replace(sCargo, "'", "''") & "'"
                Else
                    SQL = SQL & " OR pffCodCargo='" & Replace(sCargo, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            SQL = SQL & ")"
        End If
        If mvarOpcaoReaj4 = 1 Then
            SQL = SQL & " AND pfuTipoSalario='" & Replace(mvarTpSal, "'", "''") & "'"
        End If
        If mvarOpcaoReaj5 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarTpPessoa, ",")
                If lPosFin = 0 Then
                    sPessoa = Mid(mvarTpPessoa, lPosIni)
                    If sPessoa = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarTpPessoa)
                Else
                    sPessoa = Mid(mvarTpPessoa, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    SQL = SQL & " AND (pesTipoPessoa='" & Replace(sPessoa, "'", "''") & "'"
                Else
                    SQL = SQL & " OR pesTipoPessoa='" & Replace(sPessoa, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            SQL = SQL & ")"
        End If
        If mvarOpcaoReaj6 = 1 Then
            lPosIni = 1
            Do
                lPosFin = InStr(lPosIni, mvarCodLotac, ",")
                If lPosFin = 0 Then
                    sLotac = Mid(mvarCodLotac, lPosIni)
                    If sLotac = "" Then Exit Do
                    lPosFin = VB6Methods.Len6(mvarCodLotac)
                Else
                    sLotac = Mid(mvarCodLotac, lPosIni, lPosFin - lPosIni)
                End If

                If lPosIni = 1 Then
                    SQL = SQL & " AND (pfuCodLotacao='" & Replace(sLotac, "'", "''") & "'"
                Else
                    SQL = SQL & " OR pfuCodLotacao='" & Replace(sLotac, "'", "''") & "'"
                End If
                lPosIni = lPosFin + 1
            Loop
            SQL = SQL & ")"
        End If

        ' Same late-bound test as in Inicializa: an unset or empty admission date adds no date
        ' condition.
        If mvarDataAdmissao <> "" Then
            SQL = SQL & " AND pfuDtInicioContrato <= " & oLib.CR_FormatData(CStr(mvarDataAdmissao), mvarTipoBanco)
        End If

        Rst = mvarCn.Execute(SQL, , 0)

        If Not Rst.EOF Then
            ' Concatenating "0" with the count and converting the result back gives the number,
            ' for example 12 becomes "012" and then 12. A null count becomes "0" and then 0.
            NroRegistros = 0 & Rst.Fields("c").Value
        End If

Sai_Nro:
        ' Sai_Nro runs on both the normal and the error path. It closes the count recordset only
        ' if it was created and is still open.
        If Not Rst Is Nothing AndAlso Rst.State <> ADODB.ObjectStateEnum.adStateClosed Then Rst.Close()
        Rst = Nothing
        Exit Function

Erro_Nro:

        Dim i As Short
        ' Errors are shown, and the function returns 0, the same value as an empty selection.
        i = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: CalcNroRegs", 0)
        NroRegistros = 0
        Resume Sai_Nro
        Resume

    End Function

    'UPGRADE_NOTE: Class_Initialize trocada pelas sub-rotinas Class_Initialize_VB6 e Class_Terminate_VB6. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Private Sub Class_Initialize_VB6()

    End Sub
    Private Sub Class_Terminate_VB6()
        ' Errors are ignored so that a recordset that is already closed does not stop disposal.
        On Error Resume Next

        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

    End Sub
#Region "IDisposable Support"
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dispose(True) reaches Class_Terminate_VB6, which closes and releases the selection
        ' recordset.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
#End Region
End Class
