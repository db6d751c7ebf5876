''' <summary>
''' Reads and writes rows of the LINHA_PRECO table through an ADODB connection supplied by the
''' caller. Set BD and TipoBanco first, then fill the key fields (CodLinha, plus dtInicio/DtFInal or
''' DataPreco) before calling MontaSet, Salva or Exclui. MontaSet and MontaSetDistinct open a
''' recordset kept in mvarDset and copy its first row into the fields. LeProximo and
''' LeProximoDistinct then step through that recordset. Outcomes go to Retorno instead of being
''' raised, and Salva and fMarcaPrecoAtual leave lprReserva as '1' only on the newest-dated row of a
''' line.
''' </summary>
Class oVTLinhaPreco
  Implements IDisposable
'+----------------------------------------------------------------------------+
'| Class.....: oVTLinhaPreco
'| Finalidade: InstancCia da classe de acesso a dados
'|             de oVTLinhaPrecos do sistema
'| Data......: 16/04/98
'+----------------------------------------------------------------------------+
'| Alterações
'| Data      | Razão
'| 19/06/00  | Alterações para o VBSQL
'|15/06/2014 | Retira comandos NOLOCK de queries por conta de replicação
'+----------------------------------------------------------------------------+

  '-> Variáveis que armazenam as propriedades do objeto
  Private mvarCn          As ADODB.Connection = Nothing 'cópia local
  ''' <summary>
  ''' Recordset opened by MontaSet or MontaSetDistinct and stepped by LeProximo or
  ''' LeProximoDistinct; a new MontaSet call closes the old one, and Dispose closes it too.
  ''' </summary>
  Private mvarDset        As ADODB.Recordset = Nothing  'cópia local
  ''' <summary>
  ''' Outcome code exposed through Retorno: 0 on success, 1 for an empty set or past the last row,
  ''' and 2 for an error or missing connection; Salva also uses 15 and 45.
  ''' </summary>
  Private mvarRetorno     As Short         'cópia local
  ''' <summary>
  ''' Passed to every CR77Lib date-formatting call, so it must be set before any query that compares
  ''' or writes a date.
  ''' </summary>
  Private mvarTipoBanco   As Short         'cópia local
  '->CAMPOS

  Private mlprCodLinha        As String = ""
  ''' <summary>
  ''' Declared as Object so it can hold a database date or the empty string that sMoveDados stores
  ''' when the column is null.
  ''' </summary>
  Private mlprDataPreco      As Object
  Private mlprValorPassagem      As Double
  Private mlprFormaEntrega      As Short
  ''' <summary>
  ''' Whatever is written here is overwritten by Salva's recalculation, which leaves '1' only on the
  ''' line's newest-dated row.
  ''' </summary>
  Private mlprReserva            As String = ""
  ''' <summary>
  ''' Range bounds used only by MontaSet; they are write-only and never loaded from a row.
  ''' </summary>
  Private mlprDtInicio          As Object
  Private mlprDtFinal          As Object


  '->CAMPOS
  Public WriteOnly Property dtInicio() As Object
    Set(ByVal Value As Object)
      mlprDtInicio = Value
    End Set
  End Property

  Public WriteOnly Property DtFInal() As Object
    Set(ByVal Value As Object)
      mlprDtFinal = Value
    End Set
  End Property

  Public Property CodLinha() As String
    Get
      CodLinha = mlprCodLinha
    End Get
    Set(ByVal Value As String)
      mlprCodLinha = Value
    End Set
  End Property

  ''' <summary>
  ''' Together with CodLinha this is the row key that Salva and Exclui match on.
  ''' </summary>
  Public Property DataPreco() As Object
    Get
      DataPreco = mlprDataPreco
    End Get
    Set(ByVal Value As Object)
      mlprDataPreco = Value
    End Set
  End Property

  Public Property ValorPassagem() As Double
    Get
      ValorPassagem = mlprValorPassagem
    End Get
    Set(ByVal Value As Double)
      mlprValorPassagem = Value
    End Set
  End Property

  Public Property FormaEntrega() As Short
    Get
      FormaEntrega = mlprFormaEntrega
    End Get
    Set(ByVal Value As Short)
      mlprFormaEntrega = Value
    End Set
  End Property

  Public Property Reserva() As String
    Get
      Reserva = mlprReserva
    End Get
    Set(ByVal Value As String)
      mlprReserva = Value
    End Set
  End Property

  ''' <summary>
  ''' Must be set before any query; only MontaSet and MontaSetDistinct check for Nothing.
  ''' </summary>
  Public Property BD() As ADODB.Connection
    Get
      'Banco de dados a ser utilizado
      BD = mvarCn
    End Get
    Set(ByVal Value As ADODB.Connection)
      mvarCn = Value
    End Set
  End Property

  Public ReadOnly Property Retorno() As Short
    Get
      'Retorna o resultado do comando executado
      Retorno = mvarRetorno
    End Get
  End Property

  Public WriteOnly Property TipoBanco() As Short
    Set(ByVal Value As Short)
      mvarTipoBanco = Value
    End Set
  End Property

  ''' <summary>
  ''' Loads the prices of mlprCodLinha whose dates fall in the inclusive BETWEEN range from dtInicio
  ''' to DtFInal, newest first, and copies the first row into the fields.
  ''' </summary>
  Public Sub MontaSet()
    'Cria Dset para operações
    Dim sSQL As String = ""
    ' This check runs before On Error, so a missing connection shows a message box and sets
    ' Retorno 2 without calling CR_TrataErros.
    If mvarCn Is Nothing Then
      VBLibrary.VB6Methods.MsgBox6("oLinhaPreco:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
      mvarRetorno = 2
      Exit Sub
    End If
    On Error GoTo Trata_Erro


    ' Closing the previous recordset ends any LeProximo loop that was still using it.
    If Not mvarDset Is Nothing Then
      mvarDset.Close()
      mvarDset = Nothing
    End If

    ' Single quotes are doubled, so a code A'B is sent as 'A''B'.
    sSQL = "SELECT * FROM LINHA_PRECO WHERE lprCodLinha = '" & Replace(mlprCodLinha, "'", "''") & "'"
    sSQL = sSQL & " AND  lprDataPreco BETWEEN " & CR77Lib.oLib.CR_FormatData(CStr(mlprDtInicio), mvarTipoBanco)
    sSQL = sSQL & " AND " & CR77Lib.oLib.CR_FormatData(CStr(mlprDtFinal), mvarTipoBanco)
    sSQL = sSQL & " ORDER BY lprDataPreco DESC"
    mvarDset = mvarCn.Execute(sSQL, , 0)

    ' An empty range gives Retorno 1 and leaves the fields holding whatever the caller set.
    If mvarDset.EOF Then
      mvarRetorno = 1
    Else
      sMoveDados()
    End If
    Exit Sub
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
    mvarRetorno = 2
  End Sub

  ''' <summary>
  ''' Lists each distinct line code once, in ascending order, and loads only CodLinha. Walk it with
  ''' LeProximoDistinct, because sMoveDados reads columns this query does not return and would end
  ''' with Retorno 2.
  ''' </summary>
  Public Sub MontaSetDistinct()
    'Cria Dset para operações
    Dim sSQL As String = ""
    If mvarCn Is Nothing Then
      VBLibrary.VB6Methods.MsgBox6("oLinhaPreco:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSetDistinct")
      mvarRetorno = 2
      Exit Sub
    End If
    On Error GoTo Trata_Erro


    If Not mvarDset Is Nothing Then
      mvarDset.Close()
      mvarDset = Nothing
    End If

    sSQL = "SELECT Distinct lprCodLinha FROM LINHA_PRECO"
    sSQL = sSQL & " ORDER BY lprCodLinha ASC"
    mvarDset = mvarCn.Execute(sSQL, , 0)

    If mvarDset.EOF Then
      mvarRetorno = 1
    Else
      sMoveDadosDistinct()
    End If
    Exit Sub
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSetDistinct")
    mvarRetorno = 2
  End Sub

  ''' <summary>
  ''' Any pModo other than 1 is treated as an update. The key is checked first: pModo 1 on an
  ''' existing row gives Retorno 15, another mode on a missing row gives 45, and in both cases
  ''' nothing is written.
  ''' </summary>
  Public Sub Salva(ByVal pModo As Short)
    'Edita dados OU inclui dados
    '1 - Incluir
    '2 - Alterar
    Dim sSQL As String = ""
    Dim sInclui As Short
    Dim oRs As ADODB.Recordset


    On Error GoTo Trata_Erro

    sSQL = "SELECT * FROM LINHA_PRECO"
    sSQL = sSQL & " WHERE "
    sSQL = sSQL & " lprCodLinha ='" & Replace(mlprCodLinha, "'", "''") & "'"
    sSQL = sSQL & " AND lprDataPreco = " & CR77Lib.oLib.CR_FormatData(CStr(mlprDataPreco), mvarTipoBanco)

    oRs = mvarCn.Execute(sSQL, , 0)

    If oRs.EOF Then
      If pModo = 1 Then
        sInclui = 1
      Else
        mvarRetorno = 45
        GoTo Ret_Salva
      End If
    Else
      If pModo = 1 Then
        mvarRetorno = 15
        GoTo Ret_Salva
      Else
        sInclui = 0
      End If
    End If

    If sInclui = 1 Then
      'Inserir
      sSQL = "INSERT INTO LINHA_PRECO("
      sSQL = sSQL & " lprCodLinha,"
      sSQL = sSQL & " lprDataPreco,"
      sSQL = sSQL & " lprValorPassagem,"
      sSQL = sSQL & " lprFormaEntrega,"
      sSQL = sSQL & "lprReserva)"
      sSQL = sSQL & " VALUES ("
      sSQL = sSQL & "'" & Replace(mlprCodLinha, "'", "''") & "',"
      ' An empty DataPreco, such as one sMoveDados set from a null column, is inserted as NULL.
      If Trim(CStr(mlprDataPreco)) = "" Then
        sSQL = sSQL & "NULL" & ","
      Else
        sSQL = sSQL & CR77Lib.oLib.CR_FormatDataEdit(CStr(mlprDataPreco), mvarTipoBanco, "") & ","
      End If
      sSQL = sSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mlprValorPassagem)) & ","
      sSQL = sSQL & CStr(mlprFormaEntrega) & ","
      sSQL = sSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mlprReserva) & "')"
    Else
      'Update
      sSQL = "UPDATE LINHA_PRECO SET "
      ' The update leaves both key columns unchanged, so moving a price to another date needs
      ' Exclui followed by an insert.
      sSQL = sSQL & "lprValorPassagem = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mlprValorPassagem)) & ","
      sSQL = sSQL & "lprFormaEntrega = " & CStr(mlprFormaEntrega) & ","
      sSQL = sSQL & "lprReserva ='" & CR77Lib.oLib.CR_fCheckTexto(mlprReserva) & "'"
      sSQL = sSQL & " WHERE "
      sSQL = sSQL & " lprCodLinha ='" & Replace(mlprCodLinha, "'", "''") & "'"
      sSQL = sSQL & " AND lprDataPreco = " & CR77Lib.oLib.CR_FormatData(CStr(mlprDataPreco), mvarTipoBanco)
    End If

    mvarCn.Execute(sSQL, , -1)
    ' After the write, every row of the line is reset to '0' and then the newest-dated row is set
    ' to '1'. Example: with rows dated 01/01 and 01/03, saving 01/01 with Reserva '1' leaves 01/01
    ' at '0' and 01/03 at '1'.
    sSQL = "UPDATE LINHA_PRECO SET "
    sSQL = sSQL & "lprReserva ='0'"
    sSQL = sSQL & " WHERE "
    sSQL = sSQL & " lprCodLinha ='" & Replace(mlprCodLinha, "'", "''") & "'"
    mvarCn.Execute(sSQL, , -1)

    sSQL = "SELECT * FROM LINHA_PRECO"
    sSQL = sSQL & " WHERE "
    sSQL = sSQL & " lprCodLinha ='" & Replace(mlprCodLinha, "'", "''") & "'"

    sSQL = sSQL & " ORDER BY lprDataPreco Desc"
    oRs.Close()
    oRs = Nothing
    oRs = mvarCn.Execute(sSQL, , 0)
    ' Because of the descending order, the first row holds the latest date, and only that row is
    ' marked.
    If Not oRs.EOF Then
      sSQL = "UPDATE LINHA_PRECO SET "
      sSQL = sSQL & "lprReserva ='1'"
      sSQL = sSQL & " WHERE "
      sSQL = sSQL & " lprCodLinha ='" & Replace(mlprCodLinha, "'", "''") & "'"
      sSQL = sSQL & " AND lprDataPreco = " & CR77Lib.oLib.CR_FormatData(CStr(oRs.Fields("lprDataPreco").Value), mvarTipoBanco)
      mvarCn.Execute(sSQL, , -1)
    End If

    ' This is reached only when every statement succeeded; the early exits jump past it and keep
    ' 15 or 45.
    mvarRetorno = 0
Ret_Salva:
    If Not oRs Is Nothing Then
      oRs.Close()
    End If
    oRs = Nothing
    Exit Sub
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
    mvarRetorno = 2
    ' Resuming at Ret_Salva makes sure the recordset is closed even after an error.
    Resume Ret_Salva
  End Sub

  ''' <summary>
  ''' Runs the same reserve recalculation as the end of Salva for the given code and leaves this
  ''' object's fields unchanged. It returns True on success, including when the code has no rows. On
  ''' error it keeps the default False and sets Retorno 2.
  ''' </summary>
  Public Function fMarcaPrecoAtual(ByVal sCodLinha As String) As Boolean
    Dim sSQL As String = ""
    Dim oRs As ADODB.Recordset

    On Error GoTo Trata_Erro

    sSQL = "SELECT * FROM LINHA_PRECO WHERE "
    sSQL = sSQL & " lprCodLinha ='" & Replace(sCodLinha, "'", "''") & "'"
    sSQL = sSQL & " Order By lprDataPreco Desc"
    oRs = mvarCn.Execute(sSQL, , 0)

    If Not oRs.EOF Then
      'Update da primeira data
      sSQL = "UPDATE LINHA_PRECO SET "
      sSQL = sSQL & "lprReserva ='0'"
      sSQL = sSQL & " WHERE "
      ' The code comes from the row read, which matches sCodLinha.
      sSQL = sSQL & " lprCodLinha ='" & Replace(CStr(oRs.Fields("lprCodLinha").Value), "'", "''") & "'"
      mvarCn.Execute(sSQL, , -1)

      'Update do Ultimo Preço
      sSQL = "UPDATE LINHA_PRECO SET "
      sSQL = sSQL & "lprReserva ='1'"
      sSQL = sSQL & " WHERE "
      sSQL = sSQL & " lprCodLinha ='" & Replace(CStr(oRs.Fields("lprCodLinha").Value), "'", "''") & "'"
      sSQL = sSQL & " AND lprDataPreco = " & CR77Lib.oLib.CR_FormatData(CStr(oRs.Fields("lprDataPreco").Value), mvarTipoBanco)
      mvarCn.Execute(sSQL, , -1)
    End If

    mvarRetorno = 0
    fMarcaPrecoAtual = True
Ret_Salva:
    If Not oRs Is Nothing Then
      oRs.Close()
    End If
    oRs = Nothing
    Exit Function
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MarcaPrecoAtual")
    mvarRetorno = 2
    Resume Ret_Salva
  End Function


''' <summary>
''' Copies the current row into the fields, turning nulls into "" or 0. Retorno becomes 0 only when
''' every column is read without error.
''' </summary>
Private Sub sMoveDados()
    'Move os campos do Dset para as propriedades
    On Error GoTo Trata_Erro

    If mvarDset Is Nothing Then
        mvarRetorno = 1
        Exit Sub
    End If

    If mvarDset.EOF Then
        mvarRetorno = 1
    Else
        If IsDBNull(mvarDset.Fields("lprCodLinha").Value) Then
            mlprCodLinha = ""
        Else
            mlprCodLinha = CStr(mvarDset.Fields("lprCodLinha").Value)
        End If
        If IsDBNull(mvarDset.Fields("lprDataPreco").Value) Then
            mlprDataPreco = ""
        Else
            mlprDataPreco = mvarDset.Fields("lprDataPreco").Value
        End If
        If IsDBNull(mvarDset.Fields("lprValorPassagem").Value) Then
            mlprValorPassagem = 0
        Else
            ' The value passes through CR_fFormataValor before CDbl converts it.
            mlprValorPassagem = CDbl(CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("lprValorPassagem").Value))
        End If
        If IsDBNull(mvarDset.Fields("lprFormaEntrega").Value) Then
            mlprFormaEntrega = 0
        Else
            mlprFormaEntrega = CShort(mvarDset.Fields("lprFormaEntrega").Value)
        End If
        If IsDBNull(mvarDset.Fields("lprReserva").Value) Then
            mlprReserva = ""
        Else
            mlprReserva = CStr(mvarDset.Fields("lprReserva").Value)
        End If

        mvarRetorno = 0
    End If
Exit Sub
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
    mvarRetorno = 2
End Sub

  ''' <summary>
  ''' Copies only lprCodLinha, the single column MontaSetDistinct selects; the other fields keep
  ''' their previous values.
  ''' </summary>
  Private Sub sMoveDadosDistinct()
    'Move os campos do Dset para as propriedades
    On Error GoTo Trata_Erro

    If mvarDset Is Nothing Then
      mvarRetorno = 1
      Exit Sub
    End If

    If mvarDset.EOF Then
      mvarRetorno = 1
    Else
      If IsDBNull(mvarDset.Fields("lprCodLinha").Value) Then
        mlprCodLinha = ""
      Else
        mlprCodLinha = CStr(mvarDset.Fields("lprCodLinha").Value)
      End If

      mvarRetorno = 0
    End If
    Exit Sub
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: sMoveDadosDistinct")
    mvarRetorno = 2
  End Sub

  ''' <summary>
  ''' Deletes the row keyed by CodLinha and DataPreco. It sets Retorno 0 even when no row matched,
  ''' because the affected count is not checked. The reserve marks are not recalculated, so call
  ''' fMarcaPrecoAtual afterwards if the deleted row was the newest.
  ''' </summary>
  Public Sub Exclui()
    'Exclui dados
    Dim sSQL As String = ""

    On Error GoTo Trata_Erro

    sSQL = "DELETE FROM LINHA_PRECO WHERE lprCodLinha = '" & Replace(mlprCodLinha, "'", "''") & "'"
    sSQL = sSQL & " AND  lprDataPreco = " & CR77Lib.oLib.CR_FormatData(CStr(mlprDataPreco), mvarTipoBanco)
    mvarCn.Execute(sSQL, , -1)

    mvarRetorno = 0
    Exit Sub
Trata_Erro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
    mvarRetorno = 2
  End Sub


  ''' <summary>
  ''' Must follow MontaSet. Errors are suppressed here, and Retorno 1 marks the end of the rows.
  ''' Otherwise sMoveDados sets Retorno for the new row.
  ''' </summary>
  Public Sub LeProximo()
    'Move para o próximo registro e lê seus dados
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

  ''' <summary>
  ''' The counterpart of LeProximo for recordsets opened by MontaSetDistinct.
  ''' </summary>
  Public Sub LeProximoDistinct()
    'Move para o próximo registro e lê seus dados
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

    sMoveDadosDistinct()
  End Sub
  Private Sub Class_Initialize_VB6()
    'seta referencias nulas
  End Sub

  ''' <summary>
  ''' Closes only the recordset; the connection set through BD is left open for the caller.
  ''' </summary>
  Private Sub Class_Terminate_VB6()
    'Fecha todos os objetos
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
  ''' Ignores the disposing flag. A second call is harmless because mvarDset was already set to
  ''' Nothing.
  ''' </summary>
  Protected Overridable Sub Dispose(disposing As Boolean)
    Class_Terminate_VB6()
  End Sub


End Class
