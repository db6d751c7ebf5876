' Keeps one row of the GRATIFICACAO table in properties and reads, saves and deletes it through an
' ADO connection given to BD. The row is keyed by company code, table code and effective date.
' Setting BD also turns TotalSet on, so MontaSet lists every row of the company unless TotalSet is
' set back to False; in that case it fetches only the row matching all three key properties.
' MontaSet and LeProximo hand the current record to sMoveDados, which copies it into the
' properties, while Salva and Exclui build their SQL from those same properties. Each method
' reports its outcome in Retorno.
Option Strict Off
Option Explicit On

Imports CR77Bas.CR77Lib.oLib
Imports VBLibrary.VB6Methods

Imports CR77Bas.CR77Lib

Friend Class o76TabGratificacao
    Implements IDisposable
    '------------------------------------------------------------------------------------------
    'Programa....: {Empresa}{Produto}{Modulo}{tipo}: ID numerico + _Nome_Arquivo.EXT
    'Produto.....: CS = CSBeneficios
    'Modulo......: PA = Folha de Pagamento
    'Tipo........: p = programa | rpt = relatorio | cls = class | bas = modulo | frm = formulario | oct = Objecto TextBox | hlp = Help
    'ID numerico.: 0000 = Base do sistema ou 'modulo - moduloFilho
    'Extensao.....: VBP = VB Project | FRM = VB Form | CLS = VB Class | BAS = VB Basic Code | RPT = Report Designer | OCX/OCT = OLE Custom Controls
    '---------------------------------------------------------------------------------
    'VERSOES:
    '---------------------------------------------------------------------------------
    'Gratificação por cargo.
    'Data.........: 01/04/14
    'Versao.......: 8.0
    '------------------------------------------------------------------------------------------

    Private mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Recordset opened by MontaSet and walked by LeProximo; it stays open between calls and is
    ''' closed when MontaSet runs again or when the object is disposed.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' mvarRetorno holds the result code of the last operation; mvarTotalSet makes MontaSet choose
    ''' between listing all rows of the company and fetching a single key.
    ''' </summary>
    Private mvarRetorno As Short, mvarTotalSet As Boolean
    Private mMontaS1040 As Boolean
    ''' <summary>
    ''' Passed to the date formatting helpers, and in Exclui a value of 2 means no explicit
    ''' transaction is opened.
    ''' </summary>
    Private mvarTipoBanco As Short

    Private mgtfCodEmpresa As String = ""
    Private mgtfCodTabela As String = ""
    ''' <summary>
    ''' Held as Object so it can carry either a date read from the database or an empty string when
    ''' the column is null.
    ''' </summary>
    Private mgtfDataVigencia As Object
    Private mgtfDenominacao As String = ""

    Public Property CodEmpresa() As String
        Get
            Return mgtfCodEmpresa
        End Get
        Set(ByVal Value As String)
            mgtfCodEmpresa = Value
        End Set
    End Property

    Public Property CodTabela() As String
        Get
            Return mgtfCodTabela
        End Get
        Set(ByVal Value As String)
            mgtfCodTabela = Value
        End Set
    End Property

    Public Property DataVigencia() As Object
        Get
            Return mgtfDataVigencia
        End Get
        Set(ByVal Value As Object)
            mgtfDataVigencia = Value
        End Set
    End Property

    Public Property Denominacao() As String
        Get
            Return mgtfDenominacao
        End Get
        Set(ByVal Value As String)
            mgtfDenominacao = Value
        End Set
    End Property

    '**************************************************************************************
    'Recebe objeto de Conexao 
    '**************************************************************************************
    Public Property BD() As ADODB.Connection
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning a connection switches MontaSet to list mode, so TotalSet must be set to
            ' False after BD for a single-key lookup.
            mvarTotalSet = True
        End Set

        Get
            BD = mvarCn
        End Get
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Return mvarRetorno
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

    '**************************************************************************************
    'Carregar o objeto com valores iniciais
    '**************************************************************************************
    Public Sub MontaSet()
        On Error GoTo TrataErro

        Dim wSQL As String = ""
        ' Without a connection the method stops with Retorno 2 before any query runs.
        If mvarCn Is Nothing Then
            MsgBox6("oTabGratif:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        ' Closes the recordset from an earlier call before the field is replaced by the new query.
        If Not mvarDset Is Nothing AndAlso mvarDset.State = ADODB.ObjectStateEnum.adStateOpen Then mvarDset.Close()
        mvarDset = Nothing
        wSQL = "SELECT * FROM GRATIFICACAO "
        ' Single quotes are doubled to keep the value inside the literal, so a code A'B is sent as
        ' 'A''B'.
        wSQL = wSQL & " WHERE gtfCodEmpresa = '" & Replace(CodEmpresa, "'", "''") & "'"
        If mvarTotalSet = False Then
            wSQL = wSQL & " AND gtfCodTabela='" & Replace(CodTabela, "'", "''") & "'"
            wSQL = wSQL & " AND gtfDataVigencia=" & CR_FormatData(DataVigencia, mvarTipoBanco)
        Else
            ' In list mode the first row is loaded at once, and LeProximo then moves through the
            ' rest in table code and date order.
            wSQL = wSQL & " ORDER BY gtfCodTabela, gtfDataVigencia ASC"
        End If
        mvarDset = mvarCn.Execute(wSQL, , 0)

        ' An empty result gives Retorno 1 and leaves the properties as they were.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDados()
        Exit Sub
TrataErro:
        ' Any ADO error is reported through CR_TrataErros and turns into Retorno 2.
        Call CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub
    '**************************************************************************************
    '   Grava as informacoes do Objeto
    '       mvarRetorno
    '       0: OK
    '       1: Registro Jah Existe
    '       2: Erros
    '**************************************************************************************
    Public Sub Salva(ByVal pModo As Short)

        Dim wSQL As String = ""

        Dim wModoSave As Short
        Dim wDset As ADODB.Recordset

        On Error GoTo TrataErro

        'VERIFICAR SE JAH EXISTE! --------------------------------------
        '1) PRIMEIRO DEIXAR A VAR wModoSave COM O MODO QUE A EMPRESA DEVERIA 
        'FICAR(CONFORME EXISTIR OU NAO EM GRATIFICACAO, MUDAR EM ALGUM CAMPO UNICO.) 
        '2) COLOCAR NO SQL O WHERE SEM O CAMPO QUE PODE SER DIFERENTE DO INPUT PARA 
        'ALTERAR.!!!!!
        wSQL = "SELECT * FROM GRATIFICACAO"
        wSQL = wSQL & " WHERE "
        wSQL = wSQL & " gtfCodEmpresa ='" & Replace(CodEmpresa, "'", "''") & "'"
        wSQL = wSQL & " AND gtfCodTabela ='" & Replace(CodTabela, "'", "''") & "'"
        wSQL = wSQL & " AND gtfDataVigencia = " & CR_FormatData(DataVigencia, mvarTipoBanco)
        ' The full key is looked up first so the requested mode can be checked against whether the
        ' row already exists.
        wDset = mvarCn.Execute(wSQL, , 0)

        ' pModo 1 asks for an insert and any other value for an update. For example, pModo 1 with
        ' no row inserts, pModo 1 with an existing row gives Retorno 15, pModo 0 with no row gives
        ' Retorno 45, and pModo 0 with a row updates it.
        If wDset.EOF = True Then
            If pModo = 1 Then
                wModoSave = 1
            Else
                mvarRetorno = 45
                GoTo Final
            End If
        Else
            If pModo <> 1 Then
                wModoSave = 0
            Else
                mvarRetorno = 15
                GoTo Final
            End If
        End If

        If wModoSave = 1 Then
            wSQL = "INSERT INTO GRATIFICACAO("
            wSQL = wSQL & " gtfCodEmpresa,"
            wSQL = wSQL & " gtfCodTabela,"
            wSQL = wSQL & " gtfDataVigencia,"
            wSQL = wSQL & "gtfDenominacao)"
            wSQL = wSQL & " VALUES ("
            wSQL = wSQL & "'" & Replace(CodEmpresa, "'", "''") & "',"
            wSQL = wSQL & "'" & Replace(CodTabela, "'", "''") & "',"
            ' A blank effective date is written as NULL instead of being formatted; sMoveDados
            ' reads such a NULL back as an empty string.
            If Trim(DataVigencia) = "" Then
                wSQL = wSQL & "NULL,"
            Else
                wSQL = wSQL & CR_FormatDataEdit(DataVigencia, mvarTipoBanco, "") & ","
            End If
            wSQL = wSQL & "'" & CR_fCheckTexto(Me.Denominacao) & "')"
        Else
            ' Only the denomination changes; the three key columns locate the row and are left as
            ' they are.
            wSQL = "UPDATE GRATIFICACAO SET "
            wSQL = wSQL & "gtfDenominacao ='" & CR_fCheckTexto(Me.Denominacao) & "'"
            wSQL = wSQL & " WHERE "
            wSQL = wSQL & " gtfCodEmpresa ='" & Replace(CodEmpresa, "'", "''") & "'"
            wSQL = wSQL & " AND gtfCodTabela ='" & Replace(CodTabela, "'", "''") & "'"
            wSQL = wSQL & " AND gtfDataVigencia = " & CR_FormatData(DataVigencia, mvarTipoBanco)
        End If
        mvarCn.Execute(wSQL)
        mvarRetorno = 0

Final:
        ' Reached after a save, after a refused mode and, through Resume, after an error, so the
        ' lookup recordset is closed on each of these paths when it was opened.
        If Not wDset Is Nothing Then wDset.Close()
        wDset = Nothing
        Exit Sub

TrataErro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        Resume Final
    End Sub

    '**************************************************************************************
    '
    '**************************************************************************************
    Private Sub sMoveDados()

        On Error GoTo TrataErro
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        ElseIf mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Each null column becomes an empty string so the properties never hold DBNull.
        If IsDBNull(mvarDset.Fields("gtfCodEmpresa").Value) = True Then
            CodEmpresa = ""
        Else
            CodEmpresa = mvarDset.Fields("gtfCodEmpresa").Value
        End If

        If IsDBNull(mvarDset.Fields("gtfCodTabela").Value) = True Then
            CodTabela = ""
        Else
            CodTabela = mvarDset.Fields("gtfCodTabela").Value
        End If

        If IsDBNull(mvarDset.Fields("gtfDataVigencia").Value) = True Then
            DataVigencia = ""
        Else
            DataVigencia = mvarDset.Fields("gtfDataVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("gtfDenominacao").Value) = True Then
            Denominacao = ""
        Else
            Denominacao = mvarDset.Fields("gtfDenominacao").Value
        End If

        ' This 0 is the Retorno that MontaSet and LeProximo report for a loaded row.
        mvarRetorno = 0
        Exit Sub
TrataErro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Public Sub Exclui()
        Dim wSQL As String = ""

        On Error GoTo TrataErro
        ' When TipoBanco is 2 no transaction is begun, so the two deletes run on their own.
        If mvarTipoBanco <> 2 Then mvarCn.BeginTrans()

        'DELETE TABELA GRATIFICACAO
        wSQL = "DELETE FROM GRATIFICACAO "
        wSQL = wSQL & " WHERE gtfCodEmpresa = '" & Replace(CodEmpresa, "'", "''") & "' "
        wSQL = wSQL & " AND gtfCodTabela = '" & Replace(CodTabela, "'", "''") & "'"
        wSQL = wSQL & " AND gtfDataVigencia=" & CR_FormatData(DataVigencia, mvarTipoBanco)
        mvarCn.Execute(wSQL)

        'DELETAR SALARIOS DESSA TABELA
        wSQL = "DELETE FROM GRATIF_VALOR  "
        wSQL = wSQL & " WHERE gvlCodEmpresa = '" & Replace(CodEmpresa, "'", "''") & "'"
        wSQL = wSQL & " AND gvlCodTabela = '" & Replace(CodTabela, "'", "''") & "'"
        wSQL = wSQL & " AND gvlDataVigencia = " & CR_FormatData(DataVigencia, mvarTipoBanco)
        mvarCn.Execute(wSQL)
        If mvarTipoBanco <> 2 Then mvarCn.CommitTrans()

        mvarRetorno = 0
        Exit Sub
TrataErro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        If mvarTipoBanco <> 2 Then mvarCn.RollbackTrans()
        mvarRetorno = 2
    End Sub
    '**************************************************************************************
    'Carrega o objeto com o proximo registro a partir da ultima chave utilizada
    '*** chamado pelo programa chamador ***
    '**************************************************************************************
    Public Sub LeProximo()

        ' With Resume Next a runtime error is skipped and execution continues with the next
        ' statement, so no error is reported from this method itself.
        On Error Resume Next

        ' Without a prior MontaSet there is no recordset, and Retorno 1 tells the caller to stop
        ' iterating, just as reaching EOF does.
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
    '------------------------------------------------------------------------------------------
    'As rotinas Class_Terminante() e Class_Initialize() são automaticamente implementadas no
    'VB6 e carregadas para cada instância da classe na execução do programa.
    '------------------------------------------------------------------------------------------
    'Executada do VB6 - Quando classe é carregada para execução
    '------------------------------------------------------------------------------------------
    Private Sub Class_Initialize_VB6()
    End Sub
    '------------------------------------------------------------------------------------------
    'Executada do VB6 - Quando classe é retirada da execução - Destruida
    '------------------------------------------------------------------------------------------
    Private Sub Class_Terminate_VB6()
        ' Releases the recordset that MontaSet left open for LeProximo.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing
    End Sub
    '------------------------------------------------------------------------------------------
    'Quando o VB6 carrega a Classe executa
    '------------------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()

        Class_Initialize_VB6()


    End Sub

    '------------------------------------------------------------------------------------------
    'Quando os objetos ou os desenvolvedores executam a finalização
    '------------------------------------------------------------------------------------------
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the cleanup and then tells the garbage collector not to finalize, so the recordset
        ' is closed only when Dispose is called.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is not consulted; both paths close the recordset the same way.
        Call Class_Terminate_VB6()
    End Sub

End Class
