' Reads and writes gratification tables, each keyed by company, table code and effective date,
' across three tables: one GRATIFICACAO row, GRATIF_VALOR rows per gratification code, and
' GRATIF_PESSOA rows that link people to them, all through the ADO connection set in BD. Callers
' set CodEmpresa, CodTabela, DataVigencia and TipoBanco, then walk the values with MontaSet and
' LeProximo, or the linked people with MontaSetEfet and LeProximoEfet; each step copies the
' current row into the properties. ExisteTabela must run before CriaTabela, because its flag
' decides whether old rows are deleted before the insert. Most methods report through Retorno: 0
' done or row loaded, 1 nothing found or end reached, 2 error passed to oErr. All SQL goes through
' fExecuta, which binds text to ? markers, while dates, denominations and amounts are inlined
' after oLib formats them.
Imports VBLibrary

Friend Class o76TabGratReajuste
  Implements IDisposable

  Private mvarCn As ADODB.Connection
  ''' <summary>
  ''' Cursor opened by MontaSet and advanced by LeProximo; it stays open between calls until it is
  ''' reopened or the object is disposed.
  ''' </summary>
  Private mvarDset As ADODB.Recordset
  ''' <summary>
  ''' Second cursor, used only by MontaSetEfet and LeProximoEfet, so both walks can be open at the
  ''' same time.
  ''' </summary>
  Private mvarEfet As ADODB.Recordset
  ''' <summary>
  ''' Status of the last call: 0 success or row loaded, 1 no data or end of cursor, 2 error.
  ''' </summary>
  Private mvarRetorno As Short

  'local copy
  Private mvarTipoBanco As Short

  ''' <summary>
  ''' Set only by ExisteTabela and read by CriaTabela, so it keeps the result of the most recent
  ''' ExisteTabela call.
  ''' </summary>
  Private mvarExiteTab As Boolean
  ''' <summary>
  ''' Row count from the last MontaSet or MontaSetEfet, taken before the cursor is opened.
  ''' </summary>
  Private mvarNroRegs As Integer

  'Controle (property variables)-------------------------
  Private mgvlCodEmpresa As String
  Private mgvlCodTabela As String
  ''' <summary>
  ''' Held as Object because it goes to oLib's date formatters; sMoveDados stores an empty string
  ''' here when the column is null.
  ''' </summary>
  Private mgvlDataVigencia As Object
  Private mgvlCodGratificacao As String
  Private mgvlDenominacao As String
  Private mgvlValorGratificacao As Double
  Private mgpsCodRubrica As Short

  Private mmteCodEmpresa As String
  Private mmteNroMatrExterno As Integer
  Private mmteCodPessoa As Integer
  Private mmteNomeExtenso As String
  Private mmteNroFilial As Short
  ''' <summary>
  ''' This field and mgpsCodRubrica are filled only by sMoveDadosEfet, so they keep their old values
  ''' while MontaSet and LeProximo run.
  ''' </summary>
  Private mpffNroRegistro As Integer

  Public Property CodEmpresa() As String
    Get
      CodEmpresa = mgvlCodEmpresa
    End Get
    Set(ByVal Value As String)
      mgvlCodEmpresa = Value
    End Set
  End Property

  Public Property CodTabela() As String
    Get
      CodTabela = mgvlCodTabela
    End Get
    Set(ByVal Value As String)
      mgvlCodTabela = Value
    End Set
  End Property

  Public Property DataVigencia() As Object
    Get
      DataVigencia = mgvlDataVigencia
    End Get
    Set(ByVal Value As Object)
      mgvlDataVigencia = Value
    End Set
  End Property

  Public Property CodGratificacao() As String
    Get
      CodGratificacao = mgvlCodGratificacao
    End Get
    Set(ByVal Value As String)
      mgvlCodGratificacao = Value
    End Set
  End Property

  Public Property Denominacao() As String
    Get
      Denominacao = mgvlDenominacao
    End Get
    Set(ByVal Value As String)
      mgvlDenominacao = Value
    End Set
  End Property

  Public Property ValorGratificacao() As Double
    Get
      ValorGratificacao = mgvlValorGratificacao
    End Get
    Set(ByVal Value As Double)
      mgvlValorGratificacao = Value
    End Set
  End Property

  Public Property NroMatrExterno() As Integer
    Get
      NroMatrExterno = mmteNroMatrExterno
    End Get
    Set(ByVal Value As Integer)
      mmteNroMatrExterno = Value
    End Set
  End Property

  Public Property CodPessoa() As Integer
    Get
      CodPessoa = mmteCodPessoa
    End Get
    Set(ByVal Value As Integer)
      mmteCodPessoa = Value
    End Set
  End Property

  Public Property NomeExtenso() As String
    Get
      NomeExtenso = mmteNomeExtenso
    End Get
    Set(ByVal Value As String)
      mmteNomeExtenso = Value
    End Set
  End Property

  Public Property NroFilial() As Short
    Get
      NroFilial = mmteNroFilial
    End Get
    Set(ByVal Value As Short)
      mmteNroFilial = Value
    End Set
  End Property

  Public ReadOnly Property NroRegistro() As Integer
    Get
      NroRegistro = mpffNroRegistro
    End Get
  End Property

  Public ReadOnly Property CodRubrica() As Short
    Get
      CodRubrica = mgpsCodRubrica
    End Get
  End Property


  'Padrão do Componente---------------------------------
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

  'local copy
  Public WriteOnly Property TipoBanco() As Short
    Set(ByVal Value As Short)
      mvarTipoBanco = Value
    End Set
  End Property

  Public ReadOnly Property NroRegistros() As Integer
    Get
      NroRegistros = mvarNroRegs
    End Get
  End Property

  ''' <summary>
  ''' Loads every GRATIF_VALOR row for the company, table and date held in the properties, ordered
  ''' by gratification code, and copies the first row into the properties.
  ''' </summary>
  Public Sub MontaSet()
    Dim wSql As String

    ' This is the only method that checks for a missing connection; the others fail inside
    ' fExecuta and end in their error handlers.
    If mvarCn Is Nothing Then
      VB6Methods.MsgBox6("oReajGratif:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
      mvarRetorno = 2
      Exit Sub
    End If

    On Error GoTo Erro_Leitura

    ' The count runs first. A count of 0 returns 1 and leaves any earlier recordset open. A failed
    ' count is handled as an error.
    mvarNroRegs = fCalcNroRegs1()
    If mvarNroRegs = 0 Then
      mvarRetorno = 1
      Exit Sub
    End If

    ' The previous cursor is closed only after a count above zero, just before it is replaced.
    If Not mvarDset Is Nothing Then 'ADODB.Recordset
      mvarDset.Close()
      mvarDset = Nothing
    End If

    wSql = "SELECT * FROM GRATIF_VALOR "
    wSql = wSql & " WHERE gvlCodEmpresa=?"
    wSql = wSql & " AND gvlCodTabela=?"
    ' Company and table are bound as parameters in that order, while the date is inlined by
    ' oLib.CR_FormatData using TipoBanco.
    wSql = wSql & " AND gvlDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)
    wSql = wSql & " ORDER BY gvlCodGratificacao"

    mvarDset = fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

    ' The count and this query are separate statements, so EOF can still happen here if rows
    ' change in between; Retorno is then 1.
    If mvarDset.EOF Then
      mvarRetorno = 1
      Exit Sub
    End If

    sMoveDados()

    Exit Sub

Erro_Leitura:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Loads the people linked to the current table and date, together with their gratification,
  ''' rubric and matricula data, for matriculas of company pEmp, ordered by external matricula
  ''' number.
  ''' </summary>
  Public Sub MontaSetEfet(ByVal pEmp As String)
    Dim wSql As String

    On Error GoTo Erro_Leitura

    ' An error raised by the count, a missing connection among them, lands in this method's
    ' handler and sets Retorno to 2.
    mvarNroRegs = fCalcNroRegs(pEmp)
    If mvarNroRegs = 0 Then
      mvarRetorno = 1
      Exit Sub
    End If

    If Not mvarEfet Is Nothing Then 'ADODB.Recordset
      mvarEfet.Close()
      mvarEfet = Nothing
    End If

    wSql = "SELECT pffNroRegistro,gpsCodGratificacao,gpsCodRubrica,gvlDenominacao,MATRICULA_EXTERNA.*"
    wSql = wSql & " FROM  GRATIF_PESSOA ,GRATIF_VALOR,MATRICULA_EXTERNA,PESSOA_FIS_FUNC "
    wSql = wSql & " WHERE gvlCodEmpresa=?"
    wSql = wSql & " AND gpsCodTabela=?"
    wSql = wSql & " AND gpsCodTabela=gvlCodTabela"
    wSql = wSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)
    wSql = wSql & " AND gpsDataVigencia=gvlDataVigencia"
    wSql = wSql & " AND gpsCodGratificacao=gvlCodGratificacao"
    wSql = wSql & " AND gpsCodPessoa=pffCodPessoa"
    wSql = wSql & " AND gpsCodPessoa=mteCodPessoa"
    wSql = wSql & " AND mteCodEmpresa=?"
    ' Matricula rows whose mteUltSituacao is '3' are left out, and the count in fCalcNroRegs
    ' applies the same filter.
    wSql = wSql & " AND mteUltSituacao<>'3'"
    wSql = wSql & " ORDER BY mteNroMatrExterno"

    ' The values fill the ? markers in order: CodEmpresa for gvlCodEmpresa, CodTabela for
    ' gpsCodTabela, then pEmp for mteCodEmpresa, so the value company and the matricula company
    ' can differ.
    mvarEfet = fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela, pEmp)

    If mvarEfet.EOF Then
      mvarRetorno = 1
      Exit Sub
    End If

    sMoveDadosEfet()

    Exit Sub

Erro_Leitura:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSetEfet")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Copies the current mvarEfet row into the person and gratification properties; it does not
  ''' touch CodEmpresa, CodTabela or DataVigencia.
  ''' </summary>
  Private Sub sMoveDadosEfet()

    On Error GoTo Erro_Leitura

    If mvarEfet Is Nothing Then 'ADODB.Recordset
      mvarRetorno = 1
      Exit Sub
    End If

    If mvarEfet.EOF Then
      mvarRetorno = 1
      Exit Sub
    End If

    ' Only gvlDenominacao is checked for null; a null in any other column read here raises an
    ' error, and Retorno becomes 2.
    mmteNroMatrExterno = mvarEfet.Fields("mteNroMatrExterno").Value
    mmteCodPessoa = mvarEfet.Fields("MteCodPessoa").Value
    mmteNomeExtenso = mvarEfet.Fields("mteNomeExtenso").Value
    mmteNroFilial = mvarEfet.Fields("mteNroFilial").Value
    mpffNroRegistro = mvarEfet.Fields("pffNroRegistro").Value

    If IsDBNull(mvarEfet.Fields("gvlDenominacao").Value) Then
      mgvlDenominacao = ""
    Else
      mgvlDenominacao = mvarEfet.Fields("gvlDenominacao").Value
    End If
    mgvlCodGratificacao = mvarEfet.Fields("gpsCodGratificacao").Value
    mgpsCodRubrica = mvarEfet.Fields("gpsCodRubrica").Value

    mvarRetorno = 0

    Exit Sub

Erro_Leitura:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDadosEfet")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Moves a person's link from table pTabO at date pVigO to table pTabD at date pVigD, returning
  ''' True when both statements ran and False after an error; Retorno is left unchanged.
  ''' </summary>
  Public Function AtualizaGratifPessoa(ByVal pCdPess As Integer, ByVal pTabD As String, ByVal pVigD As Object, ByVal pTabO As String, ByVal pVigO As Object) As Boolean
    Dim wSql As String

    On Error GoTo Erro_Leitura

    AtualizaGratifPessoa = False

    ' Any existing link at the destination is removed first, so the UPDATE cannot leave two links
    ' for the person there. If destination and origin are the same, the delete is skipped and the
    ' link stays.
    If pTabD <> pTabO Or oLib.CR_FormatData(pVigD, mvarTipoBanco) <> oLib.CR_FormatData(pVigO, mvarTipoBanco) Then
      wSql = "DELETE FROM GRATIF_PESSOA"
      wSql = wSql & " WHERE gpsCodPessoa=" & pCdPess
      wSql = wSql & " AND gpsCodTabela=?"
      wSql = wSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(pVigD, mvarTipoBanco)

      fExecuta(wSql, pTabD)
    End If

    wSql = "UPDATE GRATIF_PESSOA SET "
    wSql = wSql & " gpsCodTabela=?,"
    ' The new date goes through CR_FormatDataEdit, while the WHERE clauses use CR_FormatData.
    wSql = wSql & " gpsDataVigencia=" & oLib.CR_FormatDataEdit(pVigD, mvarTipoBanco, "")
    wSql = wSql & " WHERE gpsCodPessoa=" & pCdPess
    wSql = wSql & " AND gpsCodTabela=?"
    wSql = wSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(pVigO, mvarTipoBanco)

    ' Parameter order follows the markers: pTabD fills the SET clause and pTabO fills the WHERE
    ' clause.
    fExecuta(wSql, pTabD, pTabO)

    AtualizaGratifPessoa = True

    Exit Function

Erro_Leitura:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: AtualizaGratPessoa")

  End Function


  ''' <summary>
  ''' Runs pSql on the BD connection, binding each value in pValores in order to the next ? marker
  ''' as an input varchar, and returns the resulting recordset, which callers of DELETE, INSERT and
  ''' UPDATE ignore.
  ''' </summary>
  Private Function fExecuta(ByVal pSql As String, ByVal ParamArray pValores() As String) As ADODB.Recordset
    Dim wCmd As New ADODB.Command
    Dim wValor As String

    wCmd.ActiveConnection = mvarCn
    wCmd.CommandText = pSql
    For Each wValor In pValores
      ' Nothing becomes an empty string, so the Length call below never meets a null reference.
      If wValor Is Nothing Then wValor = ""
      ' The size is the text length but at least 1: "ABC" gets size 3 and an empty string gets
      ' size 1.
      wCmd.Parameters.Append(wCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, wValor.Length), wValor))
    Next

    fExecuta = wCmd.Execute()
  End Function

  ''' <summary>
  ''' Counts the GRATIF_VALOR rows matching the same filter as MontaSet, so that method can return 1
  ''' before it opens a cursor.
  ''' </summary>
  Private Function fCalcNroRegs1() As Integer
    Dim wSql As String
    Dim wDset As ADODB.Recordset

    ' Any failure is passed on to the caller's error handler.
    On Error GoTo 0

    fCalcNroRegs1 = 0

    wSql = "SELECT Count(*) As C "
    wSql = wSql & " FROM GRATIF_VALOR "
    wSql = wSql & " WHERE gvlCodEmpresa=?"
    wSql = wSql & " AND gvlCodTabela=?"
    wSql = wSql & " AND gvlDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

    wDset = fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

    ' Returns 0 when the count query yields no row at all.
    If Not wDset.EOF Then
      fCalcNroRegs1 = wDset.Fields("c").Value
    End If

    If Not wDset Is Nothing Then 'ADODB.Recordset
      wDset.Close()
    End If
    wDset = Nothing

    Exit Function

  End Function

  ''' <summary>
  ''' This count uses the same joins as MontaSetEfet, including PESSOA_FIS_FUNC.
  ''' </summary>
  Private Function fCalcNroRegs(ByVal pEmp As String) As Integer
    Dim wSql As String
    Dim wDset As ADODB.Recordset

    On Error GoTo 0

    fCalcNroRegs = 0

    wSql = "SELECT Count(*) AS C"
    wSql = wSql & " FROM  GRATIF_PESSOA,GRATIF_VALOR,MATRICULA_EXTERNA,PESSOA_FIS_FUNC "
    wSql = wSql & " WHERE "
    wSql = wSql & " gvlCodEmpresa=?"
    wSql = wSql & " AND gpsCodTabela=?"
    wSql = wSql & " AND gpsCodTabela=gvlCodTabela"
    wSql = wSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)
    wSql = wSql & " AND gpsDataVigencia=gvlDataVigencia"
    wSql = wSql & " AND gpsCodGratificacao=gvlCodGratificacao"
    wSql = wSql & " AND gpsCodPessoa=pffCodPessoa"
    wSql = wSql & " AND mteCodEmpresa=?"
    wSql = wSql & " AND gpsCodPessoa=mteCodPessoa"
    wSql = wSql & " AND mteUltSituacao<>'3'"

    ' Bound in order: CodEmpresa, CodTabela, then pEmp for mteCodEmpresa, the same as in
    ' MontaSetEfet.
    wDset = fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela, pEmp)

    If Not wDset.EOF Then
      fCalcNroRegs = wDset.Fields("c").Value
    End If

    If Not wDset Is Nothing Then 'ADODB.Recordset
      wDset.Close()
    End If
    wDset = Nothing

    Exit Function

  End Function


  ''' <summary>
  ''' Checks for a GRATIFICACAO row with the current company, table and date; Retorno is 0 and the
  ''' flag is True when one exists, and Retorno is 1 otherwise.
  ''' </summary>
  Public Sub ExisteTabela()
    Dim wSql As String
    Dim wDset As ADODB.Recordset

    On Error GoTo Erro_Recupera

    mvarExiteTab = False
    mvarRetorno = 1

    wSql = "SELECT * FROM GRATIFICACAO"
    wSql = wSql & " WHERE gtfCodEmpresa=?"
    wSql = wSql & " AND gtfCodTabela=?"
    wSql = wSql & " AND gtfDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

    wDset = fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

    If Not wDset.EOF Then
      mvarRetorno = 0
      mvarExiteTab = True
    End If

Sai:
    If Not wDset Is Nothing Then 'ADODB.Recordset
      wDset.Close()
    End If
    wDset = Nothing

    Exit Sub

Erro_Recupera:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: ExisteTabela")
    mvarRetorno = 2
    ' After an error the flag stays False and Retorno stays 2; execution resumes at Sai so the
    ' recordset is still closed.
    Resume Sai

  End Sub

  ''' <summary>
  ''' Deletes the GRATIF_VALOR rows first and then the GRATIFICACAO row for the current key; if the
  ''' second delete fails, the values are already gone while that row remains.
  ''' </summary>
  Public Sub LimpaResiduo()
    Dim wSql As String

    On Error GoTo Erro_Limpa

    wSql = "DELETE FROM GRATIF_VALOR "
    wSql = wSql & " WHERE gvlCodEmpresa=?"
    wSql = wSql & " AND gvlCodTabela=?"
    wSql = wSql & " AND gvlDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

    fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

    wSql = "DELETE FROM GRATIFICACAO"
    wSql = wSql & " WHERE gtfCodEmpresa=?"
    wSql = wSql & " AND gtfCodTabela=?"
    wSql = wSql & " AND gtfDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

    fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

    mvarRetorno = 0

    Exit Sub

Erro_Limpa:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Limpa Resíduo do Reajuste")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Removes every person's GRATIF_PESSOA link for the current table and date; this delete has no
  ''' company filter.
  ''' </summary>
  Public Sub LimpaVinculoAnterior()
    Dim wSql As String

    On Error GoTo Erro_Limpa

    wSql = "DELETE FROM GRATIF_PESSOA "
    wSql = wSql & " WHERE gpsCodTabela=?"
    wSql = wSql & " AND gpsDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

    fExecuta(wSql, mgvlCodTabela)

    mvarRetorno = 0

    Exit Sub

Erro_Limpa:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Limpa Vínculo Anterior")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Inserts the GRATIFICACAO row for the current key with Denominacao, first deleting that key's
  ''' values and row when the last ExisteTabela found one.
  ''' </summary>
  Public Sub CriaTabela()
    Dim wSql As String

    On Error GoTo Erro_Cria

    ' If ExisteTabela was never called, the flag is False and the insert runs without any delete.
    If mvarExiteTab Then
      wSql = "DELETE FROM GRATIF_VALOR "
      wSql = wSql & " WHERE gvlCodEmpresa=?"
      wSql = wSql & " AND gvlCodTabela=?"
      wSql = wSql & " AND gvlDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

      fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

      wSql = "DELETE FROM GRATIFICACAO"
      wSql = wSql & " WHERE gtfCodEmpresa=?"
      wSql = wSql & " AND gtfCodTabela=?"
      wSql = wSql & " AND gtfDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

      fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)
    End If

    wSql = "INSERT INTO GRATIFICACAO  "
    wSql = wSql & "(gtfCodEmpresa,gtfCodTabela,gtfDataVigencia,gtfDenominacao)"
    wSql = wSql & "VALUES ("
    wSql = wSql & "?,"
    wSql = wSql & "?,"
    wSql = wSql & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco) & ","
    ' The denomination is inlined between quotes after passing through oLib.CR_fCheckTexto, while
    ' company and table are bound.
    wSql = wSql & "'" & oLib.CR_fCheckTexto(mgvlDenominacao) & "')"

    fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)

    mvarRetorno = 0

    Exit Sub

Erro_Cria:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: CriaTabela")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Looks up one gratification value by company, table, gratification code and date given as
  ''' arguments; only TipoBanco is taken from the object's state.
  ''' </summary>
  Public Function BuscaVlrGratif(ByVal pEmp As String, ByVal pCdTab As String, ByVal pCdGrat As String, ByVal pFtVig As Object) As Double
    Dim wSql As String
    Dim wDset As ADODB.Recordset

    On Error GoTo Erro_Busca

    ' Returns 0 both when no row matches and after an error, and Retorno is not changed, so
    ' callers cannot tell these cases apart by the result.
    BuscaVlrGratif = 0

    wSql = "SELECT gvlValorGratificacao FROM GRATIF_VALOR "
    wSql = wSql & " WHERE gvlCodEmpresa = ?"
    wSql = wSql & " AND gvlCodTabela = ?"
    wSql = wSql & " AND gvlCodGratificacao=?"
    wSql = wSql & " AND gvlDataVigencia = " & oLib.CR_FormatData(pFtVig, mvarTipoBanco)

    wDset = fExecuta(wSql, pEmp, pCdTab, pCdGrat)

    If Not wDset.EOF Then
      BuscaVlrGratif = oLib.CR_fFormataValor(wDset.Fields("gvlValorGratificacao").Value)
    End If

Sai:
    If Not wDset Is Nothing Then 'ADODB.Recordset
      wDset.Close()
    End If
    wDset = Nothing

    Exit Function

Erro_Busca:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaVlrGratif")
    Resume Sai

  End Function

  ''' <summary>
  ''' Inserts one GRATIF_VALOR row from the current properties; the bound values are company, table
  ''' and gratification code, in that order.
  ''' </summary>
  Public Sub Salva()
    Dim wSql As String

    On Error GoTo Erro_Salva

    wSql = "INSERT INTO GRATIF_VALOR "
    wSql = wSql & "(gvlCodEmpresa,gvlCodTabela,gvlDataVigencia,"
    wSql = wSql & "gvlCodGratificacao,gvlDenominacao,gvlValorGratificacao)"
    wSql = wSql & " VALUES ("
    wSql = wSql & "?,"
    wSql = wSql & "?,"
    wSql = wSql & oLib.CR_FormatDataEdit(mgvlDataVigencia, mvarTipoBanco, "") & ","
    wSql = wSql & "?,"
    wSql = wSql & "'" & oLib.CR_fCheckTexto(mgvlDenominacao) & "',"
    ' The amount is inlined after oLib.CR_DesformatVlr, and the date after CR_FormatDataEdit, as
    ' in the UPDATE of AtualizaGratifPessoa.
    wSql = wSql & oLib.CR_DesformatVlr(mgvlValorGratificacao) & ")"
    fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela, mgvlCodGratificacao)

    mvarRetorno = 0

Sai:
    Exit Sub

Erro_Salva:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
    mvarRetorno = 2
    Resume Sai

  End Sub

  ''' <summary>
  ''' Copies the current mvarDset row into the value properties, overwriting CodEmpresa, CodTabela
  ''' and DataVigencia with the row's own values.
  ''' </summary>
  Private Sub sMoveDados()

    On Error GoTo Erro_Leitura

    If mvarDset Is Nothing Then 'ADODB.Recordset
      mvarRetorno = 1
      Exit Sub
    End If

    If mvarDset.EOF Then
      mvarRetorno = 1
      Exit Sub
    End If

    ' Null columns become an empty string, or 0 for the amount, so the properties never hold
    ' DBNull.
    If IsDBNull(mvarDset.Fields("gvlCodEmpresa").Value) Then
      mgvlCodEmpresa = ""
    Else
      mgvlCodEmpresa = mvarDset.Fields("gvlCodEmpresa").Value
    End If
    If IsDBNull(mvarDset.Fields("gvlCodTabela").Value) Then
      mgvlCodTabela = ""
    Else
      mgvlCodTabela = mvarDset.Fields("gvlCodTabela").Value
    End If
    If IsDBNull(mvarDset.Fields("gvlDataVigencia").Value) Then
      mgvlDataVigencia = ""
    Else
      mgvlDataVigencia = mvarDset.Fields("gvlDataVigencia").Value
    End If
    If IsDBNull(mvarDset.Fields("gvlCodGratificacao").Value) Then
      mgvlCodGratificacao = ""
    Else
      mgvlCodGratificacao = mvarDset.Fields("gvlCodGratificacao").Value
    End If
    If IsDBNull(mvarDset.Fields("gvlDenominacao").Value) Then
      mgvlDenominacao = ""
    Else
      mgvlDenominacao = mvarDset.Fields("gvlDenominacao").Value
    End If
    If IsDBNull(mvarDset.Fields("gvlValorGratificacao").Value) Then
      mgvlValorGratificacao = 0
    Else
      mgvlValorGratificacao = oLib.CR_fFormataValor(mvarDset.Fields("gvlValorGratificacao").Value)
    End If

    mvarRetorno = 0

    Exit Sub

Erro_Leitura:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Deletes all GRATIF_VALOR rows for the current key and leaves the GRATIFICACAO row and the
  ''' person links in place.
  ''' </summary>
  Public Sub Exclui()
    Dim wSql As String

    On Error GoTo Erro_Exclui

    wSql = "DELETE FROM GRATIF_VALOR "
    wSql = wSql & " WHERE gvlCodEmpresa=?"
    wSql = wSql & " AND gvlCodTabela=?"
    wSql = wSql & " AND gvlDataVigencia=" & oLib.CR_FormatData(mgvlDataVigencia, mvarTipoBanco)

    fExecuta(wSql, mgvlCodEmpresa, mgvlCodTabela)
    mvarRetorno = 0

    Exit Sub

Erro_Exclui:
    oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
    mvarRetorno = 2

  End Sub

  ''' <summary>
  ''' Advances the person cursor and loads the next row; callers loop while Retorno is 0 after
  ''' MontaSetEfet.
  ''' </summary>
  Public Sub LeProximoEfet()
    ' With Resume Next, an error while moving is ignored, so Retorno reflects only the EOF check
    ' or sMoveDadosEfet.
    On Error Resume Next

    If mvarEfet Is Nothing Then 'ADODB.Recordset
      mvarRetorno = 1
      Exit Sub
    End If

    mvarEfet.MoveNext()

    If mvarEfet.EOF Then
      mvarRetorno = 1
      Exit Sub
    End If

    sMoveDadosEfet()

  End Sub

  ''' <summary>
  ''' Advances the value cursor opened by MontaSet and loads the next row, setting Retorno to 1 once
  ''' past the last row.
  ''' </summary>
  Public Sub LeProximo()
    On Error Resume Next

    If mvarDset Is Nothing Then 'ADODB.Recordset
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

  Private Sub Class_Initialize_VB6()
  End Sub

  ''' <summary>
  ''' Closes both cursors, ignoring errors from one that is already closed; the connection given in
  ''' BD is left open for its owner.
  ''' </summary>
  Private Sub Class_Terminate_VB6()
    On Error Resume Next
    If Not mvarDset Is Nothing Then 'ADODB.Recordset
      mvarDset.Close()
    End If
    mvarDset = Nothing

    If Not mvarEfet Is Nothing Then 'ADODB.Recordset
      mvarEfet.Close()
    End If
    mvarEfet = Nothing

  End Sub

#Region " Métodos do componente ( NAO ALTERAR ) "

  ''' <summary>
  ''' Strings start empty so their properties never return Nothing before a row is loaded, while
  ''' DataVigencia starts as Nothing.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    mvarCn = Nothing
    mvarDset = Nothing
    mgvlCodEmpresa = ""
    mgvlCodTabela = ""
    mgvlCodGratificacao = ""
    mgvlDenominacao = ""

    mmteCodEmpresa = ""
    mmteNomeExtenso = ""
    Class_Initialize_VB6()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

  ''' <summary>
  ''' The disposing flag is not checked, and cleanup runs the same way on every call.
  ''' </summary>
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    Class_Terminate_VB6()
  End Sub

#End Region

End Class
