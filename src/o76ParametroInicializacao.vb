' Reads and inserts rows of the PARAMETRO_INSTALACAO table. Abre runs the query ordered by
' sequence number and loads the first row into NroParam, NomeParam and Conteudo. LeProximo must
' come after Abre, because it advances the same recordset held in mvarDset. Salva inserts whatever
' those three properties currently hold. Each operation reports through Retorno: 0 on success, 1
' when no row is left, and 2 on error (-1 when LeProximo fails).
Option Strict Off
Option Explicit On
Friend Class o76ParametroInicializacao
	Implements System.IDisposable
	
	'Objetivo  - Gerenciador dos parametros de inicializacao do Banco de Dados
	
	'Classe de acesso aos dados de parametros de inicializacao da instalacao
	
	Private mvarCn As ADODB.Connection 'local copy
	Private mvarDset As ADODB.Recordset
	Private mvarBDClasse As Short
	Private mvarParNroSeq As Short
	Private mvarNomeParam As String = ""
    Private mvarParConteudo As String = ""
	Private mvarRetorno As Short
	
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mvarCn
		End Get
		Set(ByVal value As ADODB.Connection)
			mvarCn = value
		End Set
	End Property
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal value As Short)
			mvarBDClasse = value
		End Set
	End Property
	
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	Public Property NomeParam() As String
		Get
			NomeParam = mvarNomeParam
		End Get
		Set(ByVal value As String)
			mvarNomeParam = value
		End Set
	End Property
	
	Public Property NroParam() As Short
		Get
			NroParam = mvarParNroSeq
		End Get
		Set(ByVal value As Short)
			mvarParNroSeq = value
		End Set
	End Property
	
    Public Property Conteudo() As String
        Get
            Conteudo = mvarParConteudo
        End Get
        Set(ByVal Valor As String)
            mvarParConteudo = Valor
        End Set
    End Property
	
	''' <summary>
	''' Builds the insert by hand, doubling single quotes in the name and the content, so a value
	''' like d'água is sent as 'd''água'. The sequence number goes in unquoted through CStr.
	''' </summary>
	Public Sub Salva()
		
		On Error GoTo Erro_Salva
		
		Dim sSQL As String
		
		sSQL = "INSERT INTO PARAMETRO_INSTALACAO"
		sSQL = sSQL & "(parInsNroSequencial,parInsNomeParametro,parInsConteudoParam)"
		sSQL = sSQL & "VALUES("
		sSQL = sSQL & CStr(mvarParNroSeq) & ","
		sSQL = sSQL & "'" & Replace(mvarNomeParam, "'", "''") & "',"
		sSQL = sSQL & "'" & Replace(mvarParConteudo, "'", "''") & "')"
		
		' Runs on HSIS.BDConexao, not on the connection assigned through the BDConexao property.
		HSIS.BDConexao.Execute(sSQL)
		mvarRetorno = 0
		
		Exit Sub
		
Erro_Salva: 
		Dim iResult As Short
		' A failure is shown through oErr.CR_ExibeErros and Retorno becomes 2. The returned
		' iResult is not used.
		iResult = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Método: Salva", 0)
		mvarRetorno = 2
		
	End Sub
	
	Public Sub Abre()
        'Abre o set com os dados da tabela de parametros de instalacao
        On Error GoTo Erro_Abre

        Dim sSQL As String

        sSQL = "SELECT * FROM PARAMETRO_INSTALACAO "
        sSQL = sSQL & " ORDER BY parInsNroSequencial"

        ' The recordset stays open in mvarDset so that LeProximo can continue from this row. It is
        ' closed only by Dispose.
        mvarDset = HSIS.BDConexao.Execute(sSQL, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarParNroSeq = mvarDset.Fields("parInsNroSequencial").Value
        mvarNomeParam = "" & mvarDset.Fields("parInsNomeParametro").Value
        ' Prefixing an empty string turns a null field into "" instead of raising an error. Only
        ' the content is trimmed, not the name.
        mvarParConteudo = Trim("" & mvarDset.Fields("parInsConteudoParam").Value)
        mvarRetorno = 0

        Exit Sub

Erro_Abre:

        mvarRetorno = 2

    End Sub

    Public Sub LeProximo()

        'LÊ O REGISTRO SEGUINTE DA TABELA DE PARAMETROS DE INSTALACAO DO BD
        On Error GoTo Erro_LeProximo

        'POSICIONA EM UM NOVO PARAMETRO
        mvarDset.MoveNext()

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarParNroSeq = mvarDset.Fields("parInsNroSequencial").Value
        mvarNomeParam = "" & mvarDset.Fields("parInsNomeParametro").Value
        mvarParConteudo = Trim("" & mvarDset.Fields("parInsConteudoParam").Value)
        mvarRetorno = 0

        Exit Sub

Erro_LeProximo:

        ' A failure here gives -1 rather than the 2 used by Abre and Salva, so callers must check
        ' for both.
        mvarRetorno = -1
        Exit Sub
    End Sub

    'UPGRADE_NOTE: Class_Initialize trocada pelas sub-rotinas Class_Initialize_VB6 e Class_Terminate_VB6. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Private Sub Class_Initialize_VB6()
        On Error Resume Next
        mvarDset = Nothing
    End Sub

    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        ' Errors are ignored here, so closing a recordset that is already closed, or was never
        ' opened, does not stop disposal.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing
    End Sub
#Region "IDisposable Support"
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Both Dispose overloads end in Class_Terminate_VB6, which closes the recordset whatever
        ' the flag is.
        Dispose(False)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
#End Region

End Class
