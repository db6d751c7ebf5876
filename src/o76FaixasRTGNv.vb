Option Explicit On
Imports VBLibrary.VB6Methods
''' <summary>
''' Holds one CES_FAIXAS_RTG row, keyed by CodEmpresa and CodPessoa, and also walks a recordset of
''' employees and their class levels built by MontaSet. Callers must assign BDConexao and BDClasse
''' before any database method. Most methods report through Retorno: 0 means success, 1 means no
''' row, and 2 means an error was shown through CR77Lib.oErr.
''' </summary>
Class o76FaixasRTGNv
      Implements IDisposable

      Private Const ctObj As String = "o76FaixasRTG"
      ''' <summary>
      ''' Only BuscaChave sets this. It is True when at least one CES_FAIXAS_RTG row matches the
      ''' current CodEmpresa and CodPessoa, and Salva reads it to choose between INSERT and UPDATE.
      ''' </summary>
      Private mChaveExiste As Boolean                   'auxiliar. para guardar a existencia da chave
      ''' <summary>
      ''' True only after BuscaChave ran its query without error, and Salva refuses to run while it
      ''' is False. Salva does not reset it, and neither does changing CodEmpresa or CodPessoa, so
      ''' the earlier result stays in force until BuscaChave runs again.
      ''' </summary>
      Private mBuscaChave As Boolean
      ''' <summary>
      ''' Every query and command in the class runs on this reference, which the caller supplies
      ''' through BDConexao.
      ''' </summary>
      Private mCnx As ADODB.Connection                  'guarda a conexao
      ''' <summary>
      ''' MontaSet replaces this recordset and LeProximo advances it. sMoveDados copies its current
      ''' row into the mte, pfu, CCC and CTN fields.
      ''' </summary>
      Private mDset As ADODB.Recordset                  'guarda o dataset
      ''' <summary>
      ''' Read through Retorno. Values: 0 after a successful save, delete or row copy; 1 when
      ''' MontaSet or LeProximo find no row; 2 on any reported error. BuscaChave and
      ''' BuscaFichaFinanceira report through their Boolean result instead and do not change it.
      ''' </summary>
      Private mRetorno As Short                   'permite retorno da classe
      Private mTotalSet As Boolean                   'permite passagem de total de objs no set
      Private mOrdemSet As Short                   'nao usada
      ''' <summary>
      ''' Starts at -1. BuscaFichaFinanceira, MontaSet and BuscaChave show error 1020 and stop while
      ''' it stays -1, so BDClasse must set it first.
      ''' </summary>
      Private mTipoBanco As Short                   'guarda o tipo de banco de dados
      'campos da classe de acordo com a tabela
      Private mCodEmpresa As String
      ''' <summary>
      ''' With mCodEmpresa, forms the key that BuscaChave looks up and that Salva inserts or uses in
      ''' its UPDATE WHERE clause.
      ''' </summary>
      Private mCodPessoa As Integer
      Private mCodClasse As String
      Private mNroNivel As Short
      Private mCodTabela As String
      Private mValorSalario As Double
      Private mRTG As Double
      Private mPercMinimo As Double
      Private mPercMaximo As Double
      Private mValorMinimo As Double
      Private mValorMaximo As Double
      ''' <summary>
      ''' Held as Object so it can be empty. Salva writes NULL when its trimmed text is blank,
      ''' otherwise it appends the value after the @ date marker.
      ''' </summary>
      Private mDataUltReajuste As Object
      Private mEnqFaixa As String
      ''' <summary>
      ''' With mCodEmpHorar, restricts the company of CES_CLASSE_CARGO (here) and RGL_HORARIO in
      ''' MontaSet's join. These are separate from mCodEmpresa, which restricts MATRICULA_EXTERNA.
      ''' </summary>
      Private mCodEmpCargo As String
      Private mCodEmpHorar As String
      Private mOpcao As Short
      Private mFilial As Short
      Private mCodLotacao As String
      Private mCodLotParc As Short
      ''' <summary>
      ''' These mte fields, and the salary, hours and class-table fields below them, are filled by
      ''' sMoveDados from the current MontaSet row and exposed read-only.
      ''' </summary>
      Private mmteCodEmpresa As String
      Private mmteCodPessoa As Integer
      Private mmteNroFilial As Short
      Private mTipoSalario As String
      Private mValorSalarioPFF As Double
      Private mChMensal As Double
      ''' <summary>
      ''' Two paths share this field. sMoveDados overwrites it with CCC.CodGrupo for every row
      ''' copied, and Salva writes it to CES_FAIXAS_RTG, so a caller's CodGrupo is lost if a row is
      ''' read before saving.
      ''' </summary>
      Private mCodGrupo As String
      Private mCodClasseCCC As String
      Private mCodTabelaCCC As String
      Private mNroNivelCTN As Short
      Private mValorNivelCTN As Double
      Private mNroNiveisPorClasse As Short
      ''' <summary>
      ''' When True, MontaSet also requires the class-cargo group to equal the person's
      ''' pffCodTabSalarial.
      ''' </summary>
      Private mVincMultplGrupoCargo As Boolean
      ''' <summary>
      ''' Admission and period dates. MontaSet concatenates them as text after the @ date marker,
      ''' and adds the admission range only when mDtAdmI holds a date.
      ''' </summary>
      Private mDtAdmI As Object
      Private mDtAdmF As Object
      Private mDtInicio As Object
      Private mDtFim As Object
      ''' <summary>
      ''' 1 keeps people whose termination date is on or after mDtInicio. Any other value keeps only
      ''' those terminated after mDtFim. People with no termination date are kept either way.
      ''' </summary>
      Private mInclDesl As Short
      ''' <summary>
      ''' Optional WHERE fragments. MontaSet appends them verbatim, in field order, after its fixed
      ''' conditions and before ORDER BY, so each must be empty or start with a connector such as
      ''' AND. CR_Traduz translates the whole string, so they can use the same markers.
      ''' </summary>
      Private mSqlFilial As String
      Private mSqlLotacao As String
      Private mSqlGrupo As String
      Private mSqlCargo As String
      Private mSqlTpPess As String
      Private mSqlSituacao As String
      Private mSqlCodPessoa As String

      ' Dados adicionais
      Private mAdc1Ref As Double
      ''' <summary>
      ''' These additional reference/value pairs and mValorMedio are set only by the caller and
      ''' written only by Salva. Nothing in the class loads them from the database.
      ''' </summary>
      Private mAdc1Valor As Double
      Private mAdc2Ref As Double
      Private mAdc2Valor As Double
      Private mValorMedio As Double

      ''' <summary>
      ''' For one person and competence, sums the monetary values and takes the largest reference
      ''' value of the payroll rubrics in one group, split between two subgroups. Only consolidating
      ''' payroll types and character 0 rows count. Results come back through the four ByRef
      ''' outputs. Returns True when the lookup finished, including the nothing-to-do case, and
      ''' False on error. Retorno is not changed.
      ''' </summary>
      Public Function BuscaFichaFinanceira(ByVal pCodPessoa As Integer,
                                           ByVal pCompet As Integer,
                                           ByVal pCodGrupo As Short,
                                           ByVal pCodSubGrupo1 As Short,
                                           ByVal pCodSubGrupo2 As Short,
                                           ByRef ValorSubgrupo1 As Double,
                                           ByRef ValorSubgrupo2 As Double,
                                           ByRef RefSubgrupo1 As Double,
                                           ByRef RefSubgrupo2 As Double) As Boolean
            ' Any runtime error jumps to Erro_Cria, which shows it, returns False and resumes at
            ' the shared exit that drops the recordset.
            On Error GoTo Erro_Cria
            ' Busca o Valor mensal dos SubGrupos na Ficha Financeira válida
            ' para o Grupo e dois subgrupos indicados
            Dim vSQL As String
            Dim rs As ADODB.Recordset
            Dim oSQL As CRSql80.CRSql

            vSQL = ""
            ' Outputs are zeroed first, so a subgroup with no matching rows, or any early return,
            ' yields 0 rather than the caller's old value.
            ValorSubgrupo1 = 0
            ValorSubgrupo2 = 0
            RefSubgrupo1 = 0
            RefSubgrupo2 = 0

            ' Example: pCodGrupo=5 with both subgroups 0 returns True with all four outputs 0. If
            ' only one subgroup is 0, the query still runs and also matches rows of subgroup 0.
            If (pCodGrupo = 0) Or ((pCodSubGrupo1 = 0) And (pCodSubGrupo2 = 0)) Then
                Return True
            End If

            ' Early exits here leave the function result at its default False after showing error
            ' 1002 or 1020.
            If mCnx Is Nothing Then
                'Nao ha conexao
                Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaFichaFinanceira", 1)
                Exit Function
            End If
            If mTipoBanco = -1 Then
                'banco nao e reconhecido
                Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaFichaFinanceira", 1)
                Exit Function
            End If

            ' The SQL is written with markers, such as % before each number, that CR_Traduz turns
            ' into the text returned in CR_SQLGerado. Per subgroup, the query sums every matching
            ' monetary value and keeps the largest reference value.
            vSQL = "SELECT grrCodSubGrupo, SUM(finValorMonetario) AS V, MAX(finValorReferencia) AS R "
            vSQL = vSQL & " FROM FICHAFINANC_DETALHE, TIPOFOLHA, GRUPAMENTO_RUBRICA"
            ' Person and competence are concatenated with CStr, so they go straight into the query
            ' text.
            vSQL = vSQL & " WHERE finCodPessoa=%" & CStr(pCodPessoa)
            vSQL = vSQL & " AND finDataCompet=%" & CStr(pCompet)
            vSQL = vSQL & " AND finCaracFolha=%0"
            vSQL = vSQL & " AND finCodigoRubrica=grrCodigoRubrica"
            vSQL = vSQL & " AND finTipoFolhaSecund=tflCodFolha"
            ' The three-way join links each detail row to its rubric group and to its secondary
            ' payroll type. Only payroll types flagged as consolidating (1) and rows with
            ' character 0 are counted.
            vSQL = vSQL & " AND tflFolhaConsolidadora = %1"
            vSQL = vSQL & " AND grrCodGrupo=%" & CStr(pCodGrupo)
            ' The brackets keep the two subgroup tests together. Without them, rows of the second
            ' subgroup would escape every other filter.
            vSQL = vSQL & " AND (grrCodSubGrupo=%" & CStr(pCodSubGrupo1)
            vSQL = vSQL & " OR grrCodSubGrupo=%" & CStr(pCodSubGrupo2) & ")"
            ' Grouping gives at most one row per subgroup, so the loop below sees at most two
            ' rows.
            vSQL = vSQL & " GROUP BY grrCodSubGrupo"

            oSQL = CR77Lib.oSQL
            ' When translation fails, error 1019 shows the message and the generated SQL, and the
            ' function leaves through the shared exit with its result still False.
            If (oSQL.CR_Traduz(vSQL, False)) Then
                rs = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
            Else
                Call CR77Lib.oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "Método: BuscaFichaFinanceira", 0)
                GoTo Erro_Cria_Exit
            End If
            oSQL = Nothing

            ' Example: subgroups 10 and 20 with rows (10, V=1500, R=30) and (20, V=200, R=5).
            ' ValorSubgrupo1 and RefSubgrupo1 come from 1500 and 30 through CR_fFormataValor, and
            ' the second pair from 200 and 5.
            While Not rs.EOF
                If (rs.Fields("grrCodSubGrupo").Value = pCodSubGrupo1) Then
                    ValorSubgrupo1 = CR77Lib.oLib.CR_fFormataValor(rs.Fields("v").Value)
                    RefSubgrupo1 = CR77Lib.oLib.CR_fFormataValor(rs.Fields("R").Value)
                ElseIf (rs.Fields("grrCodSubGrupo").Value = pCodSubGrupo2) Then
                    ValorSubgrupo2 = CR77Lib.oLib.CR_fFormataValor(rs.Fields("v").Value)
                    RefSubgrupo2 = CR77Lib.oLib.CR_fFormataValor(rs.Fields("R").Value)
                End If
                rs.MoveNext()
            End While

            ' Reached only after the loop finishes, so every other path returns False.
            BuscaFichaFinanceira = True

Erro_Cria_Exit:
            ' The shared exit for success, translation failure and runtime error; each path drops
            ' the recordset reference here.
            rs = Nothing
            Exit Function

Erro_Cria:
            Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaFichaFinanceira", 0)
            BuscaFichaFinanceira = False
            ' Resume clears the error state before leaving through the shared exit.
            Resume Erro_Cria_Exit

      End Function

      Public Property EnqFaixa() As String
            Get
                  EnqFaixa = mEnqFaixa
            End Get
            Set(ByVal vNewValue As String)
                  mEnqFaixa = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' The mteCodPessoa of the current MontaSet row. It stays 0 until sMoveDados copies a row.
      ''' </summary>
      Public ReadOnly Property CodPessoaMTE() As Integer
            Get
                  CodPessoaMTE = mmteCodPessoa
            End Get
      End Property

      Public ReadOnly Property NroFilial() As Short
            Get
                  NroFilial = mmteNroFilial
            End Get
      End Property

      Public Property CodEmpresa() As String
            Get
                  CodEmpresa = mCodEmpresa
            End Get
            Set(ByVal vNewValue As String)
                  mCodEmpresa = vNewValue
            End Set
      End Property


      ''' <summary>
      ''' This setter and the other Sql* setters below take ready-made WHERE fragments that MontaSet
      ''' appends verbatim; each must begin with a connector such as AND.
      ''' </summary>
      Public WriteOnly Property SqlFilial() As String
            Set(ByVal vNewValue As String)
                  mSqlFilial = vNewValue
            End Set
      End Property

      Public WriteOnly Property SqlLotacao() As String
            Set(ByVal vNewValue As String)
                  mSqlLotacao = vNewValue
            End Set
      End Property

      Public WriteOnly Property SqlGrupo() As String
            Set(ByVal vNewValue As String)
                  mSqlGrupo = vNewValue
            End Set
      End Property

      Public WriteOnly Property SqlCargo() As String
            Set(ByVal vNewValue As String)
                  mSqlCargo = vNewValue
            End Set
      End Property

      Public WriteOnly Property SqlTpPess() As String
            Set(ByVal vNewValue As String)
                  mSqlTpPess = vNewValue
            End Set
      End Property

      Public WriteOnly Property SqlCodPessoa() As String
            Set(ByVal vNewValue As String)
                  mSqlCodPessoa = vNewValue
            End Set
      End Property

      Public WriteOnly Property SqlSituacao() As String
            Set(ByVal vNewValue As String)
                  mSqlSituacao = vNewValue
            End Set
      End Property

      Public WriteOnly Property CodLotacao() As String
            Set(ByVal vNewValue As String)
                  mCodLotacao = vNewValue
            End Set
      End Property

      Public WriteOnly Property CodEmpHorar() As String
            Set(ByVal vNewValue As String)
                  mCodEmpHorar = vNewValue
            End Set
      End Property

      Public WriteOnly Property CodEmpCargo() As String
            Set(ByVal vNewValue As String)
                  mCodEmpCargo = vNewValue
            End Set
      End Property

      Public WriteOnly Property VincMultplGrupoCargo() As Boolean
            Set(ByVal vNewValue As Boolean)
                  mVincMultplGrupoCargo = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' The mteCodEmpresa of the current MontaSet row. It is distinct from CodEmpresa, which is
      ''' the key Salva and BuscaChave use.
      ''' </summary>
      Public ReadOnly Property CodEmpresaMte() As String
            Get
                  CodEmpresaMte = mmteCodEmpresa
            End Get
      End Property

      Public Property CodPessoa() As Integer
            Get
                  CodPessoa = mCodPessoa
            End Get
            Set(ByVal vNewValue As Integer)
                  mCodPessoa = vNewValue
            End Set
      End Property

      Public Property CodClasse() As String
            Get
                  CodClasse = mCodClasse
            End Get
            Set(ByVal vNewValue As String)
                  mCodClasse = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' CCC.CodClasse of the current MontaSet row. Salva writes CodClasse, not this value, so
      ''' callers copy it across themselves.
      ''' </summary>
      Public ReadOnly Property CodClasseCCC() As String
            Get
                  CodClasseCCC = mCodClasseCCC
            End Get
      End Property

      Public ReadOnly Property CodTabelaCCC() As String
            Get
                  CodTabelaCCC = mCodTabelaCCC
            End Get
      End Property

      Public Property CodGrupo() As String
            Get
                  CodGrupo = mCodGrupo
            End Get
            Set(ByVal vNewValue As String)
                  mCodGrupo = vNewValue
            End Set
      End Property

      Public ReadOnly Property TipoSalario() As String
            Get
                  TipoSalario = mTipoSalario
            End Get
      End Property

      Public WriteOnly Property CodLotParc() As Short
            Set(ByVal vNewValue As Short)
                  mCodLotParc = vNewValue
            End Set
      End Property

      Public WriteOnly Property Opcao() As Short
            Set(ByVal vNewValue As Short)
                  mOpcao = vNewValue
            End Set
      End Property

      Public WriteOnly Property Filial() As Short
            Set(ByVal vNewValue As Short)
                  mFilial = vNewValue
            End Set
      End Property

      Public Property NroNivel() As Short
            Get
                  NroNivel = mNroNivel
            End Get
            Set(ByVal vNewValue As Short)
                  mNroNivel = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' CTH.NroNiveisPorClasse of the current row, or 0 when that column is NULL.
      ''' </summary>
      Public ReadOnly Property NroNiveisPorClasse() As Short
            Get
                  NroNiveisPorClasse = mNroNiveisPorClasse
            End Get
      End Property

      ''' <summary>
      ''' The CTN level of the current row. It differs from NroNivel, which is the caller-set level
      ''' that Salva stores.
      ''' </summary>
      Public ReadOnly Property NroNivelCTN() As Short
            Get
                  NroNivelCTN = mNroNivelCTN
            End Get
      End Property

      Public Property CodTabela() As String
            Get
                  CodTabela = mCodTabela
            End Get
            Set(ByVal vNewValue As String)
                  mCodTabela = vNewValue
            End Set
      End Property

      Public ReadOnly Property ValorSalarioPFF() As Double
            Get
                  ValorSalarioPFF = mValorSalarioPFF
            End Get
      End Property

      ''' <summary>
      ''' CTN.ValorNivel of the current row, passed through CR_fFormataValor, or 0 when NULL.
      ''' </summary>
      Public ReadOnly Property ValorNivelCTN() As Double
            Get
                  ValorNivelCTN = mValorNivelCTN
            End Get
      End Property

      Public ReadOnly Property ChMensal() As Double
            Get
                  ChMensal = mChMensal
            End Get
      End Property

      Public Property RTG() As Double
            Get
                  RTG = mRTG
            End Get
            Set(ByVal vNewValue As Double)
                  mRTG = vNewValue
            End Set
      End Property

      Public Property PercMinimo() As Double
            Get
                  PercMinimo = mPercMinimo
            End Get
            Set(ByVal vNewValue As Double)
                  mPercMinimo = vNewValue
            End Set
      End Property

      Public Property PercMaximo() As Double
            Get
                  PercMaximo = mPercMaximo
            End Get
            Set(ByVal vNewValue As Double)
                  mPercMaximo = vNewValue
            End Set
      End Property

      Public Property ValorMinimo() As Double
            Get
                  ValorMinimo = mValorMinimo
            End Get
            Set(ByVal vNewValue As Double)
                  mValorMinimo = vNewValue
            End Set
      End Property

      Public Property ValorMaximo() As Double
            Get
                  ValorMaximo = mValorMaximo
            End Get
            Set(ByVal vNewValue As Double)
                  mValorMaximo = vNewValue
            End Set
      End Property

      Public Property ValorMedio() As Double
            Get
                  ValorMedio = mValorMedio
            End Get
            Set(ByVal vNewValue As Double)
                  mValorMedio = vNewValue
            End Set
      End Property

      Public WriteOnly Property DtAdmF() As Object
            Set(ByVal vNewValue As Object)
                  mDtAdmF = vNewValue
            End Set
      End Property

      Public WriteOnly Property dtInicio() As Object
            Set(ByVal vNewValue As Object)
                  mDtInicio = vNewValue
            End Set
      End Property

      Public WriteOnly Property dtFim() As Object
            Set(ByVal vNewValue As Object)
                  mDtFim = vNewValue
            End Set
      End Property

      Public WriteOnly Property DtAdmI() As Object
            Set(ByVal vNewValue As Object)
                  mDtAdmI = vNewValue
            End Set
      End Property

      Public Property DataUltReajuste() As Object
            Get
                  DataUltReajuste = mDataUltReajuste
            End Get
            Set(ByVal vNewValue As Object)
                  mDataUltReajuste = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' The setter stores the caller's connection reference and also sets mTotalSet. No member of
      ''' this class opens or closes the connection.
      ''' </summary>
      Public Property BDConexao() As ADODB.Connection
            Get
                  BDConexao = mCnx
            End Get
            Set(ByVal vNewValue As ADODB.Connection)
                  mCnx = New ADODB.Connection
                  mCnx = vNewValue
                  mTotalSet = True
            End Set
      End Property

      ''' <summary>
      ''' 0 success, 1 no row, 2 error, as set by MontaSet, LeProximo, sMoveDados, Salva and Exclui.
      ''' </summary>
      Public ReadOnly Property Retorno() As Short
            Get
                  Retorno = mRetorno
            End Get
      End Property

      Public WriteOnly Property TotalSet() As Boolean
            Set(ByVal vNewValue As Boolean)
                  mTotalSet = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' Any value other than -1 lets BuscaFichaFinanceira, MontaSet and BuscaChave run.
      ''' </summary>
      Public WriteOnly Property BDClasse() As Short
            Set(ByVal vNewValue As Short)
                  mTipoBanco = vNewValue
            End Set
      End Property

      Public WriteOnly Property OrdemSet() As Short
            Set(ByVal vNewValue As Short)
                  mOrdemSet = vNewValue
            End Set
      End Property

      Public WriteOnly Property InclDesl() As Short
            Set(ByVal vNewValue As Short)
                  mInclDesl = vNewValue
            End Set
      End Property

      ''' <summary>
      ''' Builds and opens the employee recordset. Each person of mCodEmpresa who is not a candidate
      ''' is joined to their contract, work schedule, cargo class and the levels of the active
      ''' salary table, then filtered by dates and the caller's fragments. On success, the first row
      ''' is copied into the properties and Retorno is 0. An empty result sets 1, and any failure
      ''' sets 2. LeProximo then advances the rows.
      ''' </summary>
      Public Sub MontaSet()
            On Error GoTo Erro_Mont
            'dimensiona variaveis
            Dim vSQL As String
            Dim tabela As CRSql80.CRSql

            vSQL = ""
            'verifica conexao com o BD
            If mCnx Is Nothing Then
                  'Nao ha conexao
                  Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
                  mRetorno = 2
                  Exit Sub
            End If
            If mTipoBanco = -1 Then
                  'banco nao e reconhecido
                  Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
                  mRetorno = 2
                  Exit Sub
            End If

            'monta recordset com todas as chaves da tabela
            mDset = Nothing
            ' The previous recordset is replaced, so calling MontaSet again restarts iteration
            ' from the first row.
            mDset = New ADODB.Recordset

            'monta a string do SQL
            vSQL = "SELECT mteCodEmpresa, mteNroFilial, mteCodPessoa, "

            ' sMoveDados reads these columns by name (CodGrupo, CodClasse, CodTabela, NroNivel,
            ' ValorNivel and so on), so renaming or aliasing any of them here breaks the row copy.
            vSQL = vSQL & " pfuTipoSalario, pffValorSalario, "
            vSQL = vSQL & " GHR.ChMensal, CCC.CodGrupo, CCC.CodClasse, CTN.CodTabela,"
            vSQL = vSQL & " CTN.NroNivel, CTN.ValorNivel, CTH.NroNiveisPorClasse"

            ' The ten tables are joined through WHERE equalities. A person with no match in any of
            ' them, such as no schedule group, cargo class or active table, is left out entirely.
            vSQL = vSQL & " FROM MATRICULA_EXTERNA MTE, PESSOA_FUNC PFU, PESSOA_PESS PES,"
            vSQL = vSQL & " PESSOA_FIS_FUNC PFF, CES_CLASSE_CARGO CCC,"
            vSQL = vSQL & " CES_TABREF_NIVEL CTN, CES_TABREF_VIGENCIA CTV,"
            vSQL = vSQL & " RGL_HORARIO HOR, RGL_GRUPO_HORARIO GHR, CES_TABREF_HEADER CTH"

            vSQL = vSQL & " WHERE "
            ' Only this condition uses mCodEmpresa. The schedule and cargo-class tables are
            ' restricted by mCodEmpHorar and mCodEmpCargo.
            vSQL = vSQL & " MTE.mteCodEmpresa =$[" & mCodEmpresa & "]"

            'PESSOA_FUNC
            vSQL = vSQL & " AND MTE.mteCodPessoa = PFU.pfuCodPessoa"
            vSQL = vSQL & " AND PFU.pfuCodPessoa = PFF.pffCodPessoa"

            'PESSOA_PESS
            vSQL = vSQL & " AND PFF.pffCodPessoa = PES.pesCodPessoa"

            'HORARIO -  CES_CLASSE_CARGO
            vSQL = vSQL & " AND PFF.pffCodHorario = HOR.CodHorario"
            vSQL = vSQL & " AND HOR.CodEmpresa =$[" & mCodEmpHorar & "]"
            vSQL = vSQL & " AND HOR.CodEmpresa = GHR.CodEmpresa"
            vSQL = vSQL & " AND HOR.CodGrupo = GHR.CodGrupo"
            'PESSOA_FIS_FUNC
            vSQL = vSQL & " AND PFF.pffCodCargo = CCC.CodCargo"
            vSQL = vSQL & " AND CCC.CodEmpresa = $[" & mCodEmpCargo & "]"

            'CES_CLASSE_CARGO
            vSQL = vSQL & " AND CCC.CodEmpresa = CTN.CodEmpresa"
            ' The join links CTN to the person's cargo class by company, group and class but never
            ' fixes a level. Each person therefore gives one row per level; a class with 5 levels
            ' yields 5 rows.
            vSQL = vSQL & " AND CCC.CodGrupo = CTN.CodGrupo"
            vSQL = vSQL & " AND CCC.CodClasse = CTN.CodClasse"

            vSQL = vSQL & " AND CTN.CodEmpresa = CTV.CodEmpresa"
            vSQL = vSQL & " AND CTN.CodGrupo = CTV.CodGrupo"
            vSQL = vSQL & " AND CTN.CodTabela = CTV.CodTabela"
            ' Only table validities flagged Ativa=1 count, so a table with no active validity
            ' drops its people.
            vSQL = vSQL & " AND CTN.DataVigencia = CTV.DataVigencia"
            vSQL = vSQL & " AND CTV.Ativa = %1"

            ' CTN E CTH (HEADER)
            vSQL = vSQL & " AND CTV.CodEmpresa = CTH.CodEmpresa"
            vSQL = vSQL & " AND CTV.CodGrupo = CTH.CodGrupo"
            vSQL = vSQL & " AND CTV.CodTabela = CTH.CodTabela"

            'Fixos
            vSQL = vSQL & " AND MTE.mteCandidato =%0"

            ' An optional link between the class group and the person's salary table, controlled
            ' by VincMultplGrupoCargo.
            If mVincMultplGrupoCargo Then
                  vSQL = vSQL & " AND CCC.CodGrupo = PFF.pffCodTabSalarial"
            End If

            ' The admission range applies only when mDtAdmI holds a date; mDtAdmF is concatenated
            ' without being checked.
            If IsDate6(mDtAdmI) Then
                  vSQL = vSQL & " AND PFU.pfuDtInicioContrato BETWEEN @" & mDtAdmI
                  vSQL = vSQL & " AND @" & mDtAdmF
            End If

            ' Always applied, so dtFim must be set before calling. Contracts starting after the
            ' period end are dropped.
            vSQL = vSQL & " AND PFU.pfuDtInicioContrato <= @" & mDtFim

            ' validacao da coluna de data de inicio/data de fim conforme selecao do usuario
            If mInclDesl = 1 Then   'Admitidos e Demitidos no período
                  ' Example: with period 01 to 31, InclDesl=1 keeps someone terminated on day 15,
                  ' because 15 >= 01. The other branch drops that person, because 15 is not > 31.
                  vSQL = vSQL & " AND (PFF.pffDtRescisao Is Null OR"
                  vSQL = vSQL & " PFF.pffDtRescisao >= @" & mDtInicio & ")"
            Else                    'Admitidos no período
                  vSQL = vSQL & " AND (PFF.pffDtRescisao Is Null OR"
                  vSQL = vSQL & " PFF.pffDtRescisao > @" & mDtFim & ")"
            End If

            ' The caller fragments are appended in this fixed order after all built-in conditions.
            vSQL = vSQL & mSqlFilial
            vSQL = vSQL & mSqlLotacao
            vSQL = vSQL & mSqlGrupo
            vSQL = vSQL & mSqlCargo

            vSQL = vSQL & mSqlTpPess

            vSQL = vSQL & mSqlSituacao
            vSQL = vSQL & mSqlCodPessoa

            ' Rows are ordered by person, then level, so LeProximo visits each person's levels
            ' consecutively from the lowest.
            vSQL = vSQL & " ORDER BY MTE.mtecodpessoa ASC, CTN.NroNivel ASC"

            tabela = CR77Lib.oSQL
            ' When translation fails, error 1019 shows the message and the generated SQL, and
            ' Retorno is set to 2.
            If (tabela.CR_Traduz(vSQL, False)) Then
                  mDset = mCnx.Execute(tabela.CR_SQLGerado, , 0)
            Else
                  Call CR77Lib.oErr.CR_ExibeErros(1019, tabela.CR_MsgErro & vbNewLine & tabela.CR_SQLGerado, 16, "Método: MontaSet", 0)
                  mRetorno = 2
                  Exit Sub
            End If
            tabela = Nothing

            'verifica se retornou algum registro
            If mDset.EOF Then
                  'nao ha registro
                  mRetorno = 1
            Else
                  ' Loads the first row into the properties and sets Retorno to 0.
                  Call sMoveDados()
            End If
            Exit Sub
Erro_Mont:
            ' Any runtime error in the build or the query ends here with Retorno 2.
            Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
            mRetorno = 2
            Exit Sub
      End Sub


      Public Property ValorSalario() As Double
            Get
                  ValorSalario = mValorSalario
            End Get
            Set(ByVal vNewValue As Double)
                  mValorSalario = vNewValue
            End Set
      End Property

      Public Property Adc1Ref() As Double
            Get
                  Adc1Ref = mAdc1Ref
            End Get
            Set(ByVal vNewValue As Double)
                  mAdc1Ref = vNewValue
            End Set
      End Property

      Public Property Adc2Ref() As Double
            Get
                  Adc2Ref = mAdc2Ref
            End Get
            Set(ByVal vNewValue As Double)
                  mAdc2Ref = vNewValue
            End Set
      End Property

      Public Property Adc2Valor() As Double
            Get
                  Adc2Valor = mAdc2Valor
            End Get
            Set(ByVal vNewValue As Double)
                  mAdc2Valor = vNewValue
            End Set
      End Property

      Public Property Adc1Valor() As Double
            Get
                  Adc1Valor = mAdc1Valor
            End Get
            Set(ByVal vNewValue As Double)
                  mAdc1Valor = vNewValue
            End Set
      End Property

''' <summary>
''' Looks up the current CodEmpresa and CodPessoa in CES_FAIXAS_RTG and returns whether any row
''' exists. It records the outcome in mChaveExiste and marks the lookup done in mBuscaChave, which
''' Salva requires.
''' </summary>
Public Function BuscaChave() As Boolean
      On Error GoTo Erro_Cria
      ' Devolve Verdadeiro se o objeto estiver com a Chave
      ' Necessario, pois a classe não permite o Sort
      Dim vSQL As String
      Dim rs As ADODB.Recordset
      Dim oSQL As CRSql80.CRSql

      vSQL = ""
      ' Both flags are cleared first, so a failed or aborted lookup leaves Salva blocked rather
      ' than acting on an old result.
      mBuscaChave = False
      BuscaChave = False

      'verifica se há conexao com o BD
      If mCnx Is Nothing Then 'Testa conexao com o banco
            'Nao ha conexao
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
            Exit Function
      End If
      If mTipoBanco = -1 Then
            'banco nao e reconhecido
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
            Exit Function
      End If

      'monta a string do SQL
      vSQL = "SELECT * FROM CES_FAIXAS_RTG"
      vSQL = vSQL & " WHERE "
      vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
      ' The key is company plus person; one or several matching rows both count as existing.
      vSQL = vSQL & " AND CodPessoa = %" & CStr(mCodPessoa)

      oSQL = CR77Lib.oSQL
      If (oSQL.CR_Traduz(vSQL, False)) Then
            rs = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
      Else
            Call CR77Lib.oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "Método: BuscaChave", 0)
            GoTo Erro_Cria_Exit
      End If
      oSQL = Nothing

      'verifica se retornou algum registro
      If rs.EOF Then
            'nao ha registro
            mChaveExiste = False
            BuscaChave = False
      Else
            mChaveExiste = True
            BuscaChave = True
      End If
      ' The lookup is marked done only here, after the query succeeded, and the result is made to
      ' equal mChaveExiste.
      mBuscaChave = True
      BuscaChave = mChaveExiste

Erro_Cria_Exit:
      rs = Nothing
      Exit Function

' On error, both the result and mBuscaChave are False, so Salva will refuse until BuscaChave
' succeeds.
Erro_Cria:
      Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
      mBuscaChave = False
      BuscaChave = False
      Resume Erro_Cria_Exit

End Function

      ''' <summary>
      ''' Writes the current field values to CES_FAIXAS_RTG as an INSERT or an UPDATE, based on
      ''' pModo and the last BuscaChave result. It sets Retorno to 0 on success and 2 on any refusal
      ''' or failure.
      ''' </summary>
      Public Sub Salva(ByVal pModo As Short)
            On Error GoTo Erro_Salva
            Dim vSQL As String
            Dim tabela As CRSql80.CRSql

            vSQL = ""
            'verifica se n executou o busca chave
            If Not mBuscaChave Then
                  ' Error 1024 is shown when BuscaChave has not succeeded since construction.
                  Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
                  mRetorno = 2
                  Exit Sub
            End If

            Dim vModo As Short
            ' Decision table: no row and pModo=1 gives INSERT; no row and any other pModo gives
            ' error 45; row present and pModo=1 gives error 15; row present and any other pModo
            ' gives UPDATE. Example: pModo=0 after BuscaChave found a row runs the UPDATE.
            If mChaveExiste = False Then
                  'nao existe registro na tabela. modo inclusao
                  If pModo = 1 Then
                        vModo = 1
                  Else
                        Call CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 0)
                        mRetorno = 2
                        Exit Sub
                  End If

            Else
                  'registro ja existe. modo alterar ou inclusao
                  If pModo = 1 Then
                        'chave ja existe. nao pode fazer inc
                        Call CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 0)
                        mRetorno = 2
                        Exit Sub
                  Else
                        'pode alterar
                        vModo = 0
                  End If
            End If

' The retry target. When the error handler gets 4 back from CR_ExibeErros, it resumes here and
' rebuilds and re-executes the statement from the same field values.
Monta_Sql:
            'monta string para update/insert
            If vModo = 1 Then
                  ' The column list and the VALUES list must stay in the same order, with 19
                  ' entries each. Text values use the $[..] marker, integers %, decimals # and the
                  ' date @.
                  vSQL = "INSERT INTO CES_FAIXAS_RTG("
                  vSQL = vSQL & "CodEmpresa,"
                  vSQL = vSQL & "CodPessoa,"
                  vSQL = vSQL & "CodClasse,"
                  vSQL = vSQL & "NroNivel,"
                  vSQL = vSQL & "CodTabela,"
                  vSQL = vSQL & "ValorSalario,"
                  vSQL = vSQL & "RTG,"
                  vSQL = vSQL & "PercMinimo,"
                  vSQL = vSQL & "PercMaximo,"
                  vSQL = vSQL & "ValorMinimo,"
                  vSQL = vSQL & "ValorMaximo,"
                  vSQL = vSQL & "DataUltReajuste,"
                  vSQL = vSQL & "EnqFaixa,"
                  vSQL = vSQL & "Adc1Ref,"
                  vSQL = vSQL & "Adc1Valor,"
                  vSQL = vSQL & "Adc2Ref,"
                  vSQL = vSQL & "Adc2Valor,"
                  vSQL = vSQL & "CodGrupo,"
                  vSQL = vSQL & "ValorMedio)"
                  vSQL = vSQL & " VALUES ("
                  vSQL = vSQL & "$[" & mCodEmpresa & "],"
                  vSQL = vSQL & "%" & CStr(mCodPessoa) & ","
                  vSQL = vSQL & "$[" & mCodClasse & "],"
                  vSQL = vSQL & "%" & CStr(mNroNivel) & ","
                  vSQL = vSQL & "$[" & mCodTabela & "],"
                  vSQL = vSQL & "#" & CStr(mValorSalario) & ","
                  vSQL = vSQL & "#" & CStr(mRTG) & ","
                  vSQL = vSQL & "#" & CStr(mPercMinimo) & ","
                  vSQL = vSQL & "#" & CStr(mPercMaximo) & ","
                  vSQL = vSQL & "#" & CStr(mValorMinimo) & ","
                  vSQL = vSQL & "#" & CStr(mValorMaximo) & ","
                  ' A blank date is stored as NULL instead of being passed to the date marker.
                  If Trim(mDataUltReajuste) = "" Then
                        vSQL = vSQL & "NULL,"
                  Else
                        vSQL = vSQL & "@" & mDataUltReajuste & ","
                  End If
                  vSQL = vSQL & "$[" & mEnqFaixa & "],"
                  vSQL = vSQL & "#" & CStr(mAdc1Ref) & ","
                  vSQL = vSQL & "#" & CStr(mAdc1Valor) & ","
                  vSQL = vSQL & "#" & CStr(mAdc2Ref) & ","
                  vSQL = vSQL & "#" & CStr(mAdc2Valor) & ","
                  vSQL = vSQL & "$[" & mCodGrupo & "],"
                  vSQL = vSQL & "#" & CStr(mValorMedio) & ")"
            Else
                  ' Every non-key column is rewritten. CodEmpresa and CodPessoa appear only in the
                  ' WHERE clause, so the key itself cannot be changed here.
                  vSQL = "UPDATE CES_FAIXAS_RTG SET "
                  vSQL = vSQL & " CodClasse =$[" & mCodClasse & "],"
                  vSQL = vSQL & " NroNivel = %" & CStr(mNroNivel) & ","
                  vSQL = vSQL & " CodTabela =$[" & mCodTabela & "],"
                  vSQL = vSQL & " ValorSalario = #" & CStr(mValorSalario) & ","
                  vSQL = vSQL & " RTG = #" & CStr(mRTG) & ","
                  vSQL = vSQL & " PercMinimo = #" & CStr(mPercMinimo) & ","
                  vSQL = vSQL & " PercMaximo = #" & CStr(mPercMaximo) & ","
                  vSQL = vSQL & " ValorMinimo = #" & CStr(mValorMinimo) & ","
                  vSQL = vSQL & " ValorMaximo = #" & CStr(mValorMaximo) & ","
                  If Trim(mDataUltReajuste) = "" Then
                        vSQL = vSQL & " DataUltReajuste = NULL,"
                  Else
                        vSQL = vSQL & " DataUltReajuste = @" & mDataUltReajuste & ","
                  End If
                  vSQL = vSQL & " EnqFaixa =$[" & mEnqFaixa & "],"
                  vSQL = vSQL & " Adc1Ref = #" & CStr(mAdc1Ref) & ","
                  vSQL = vSQL & " Adc1Valor = #" & CStr(mAdc1Valor) & ","
                  vSQL = vSQL & " Adc2Ref = #" & CStr(mAdc2Ref) & ","
                  vSQL = vSQL & " Adc2Valor = #" & CStr(mAdc2Valor) & ","
                  vSQL = vSQL & " CodGrupo =$[" & mCodGrupo & "],"
                  vSQL = vSQL & " ValorMedio = #" & CStr(mValorMedio)

                  vSQL = vSQL & " WHERE "
                  vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
                  vSQL = vSQL & " AND CodPessoa = %" & CStr(mCodPessoa)
            End If

            tabela = CR77Lib.oSQL
            If (tabela.CR_Traduz(vSQL, False)) Then
                  ' Runs the statement without returning a recordset; Retorno becomes 0 only when
                  ' this line completes.
                  mCnx.Execute(tabela.CR_SQLGerado, , -1)
            Else
                  Call CR77Lib.oErr.CR_ExibeErros(1019, tabela.CR_MsgErro & vbNewLine & tabela.CR_SQLGerado, 16, "Método: Salva", 0)
                  mRetorno = 2
                  Exit Sub
            End If
            tabela = Nothing
            mRetorno = 0

Erro_Salva_Exit:
            Exit Sub

Erro_Salva:
            ' A return value of 4 from CR_ExibeErros retries the statement; any other value ends
            ' with Retorno 2.
            If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0) = 4 Then
                  Resume Monta_Sql
            End If
            mRetorno = 2
            Resume Erro_Salva_Exit

      End Sub


      ''' <summary>
      ''' Copies the current mDset row into the read-only fields and sets Retorno to 0. It sets 1
      ''' when there is no recordset or it is at EOF, and 2 on error. MontaSet and LeProximo both
      ''' call it after positioning the row.
      ''' </summary>
      Private Sub sMoveDados()
            On Error GoTo Erro_Move
            If mDset Is Nothing Then
                  'nao ha registro
                  mRetorno = 1
            Else
                  If mDset.EOF Then
                        'nao ha registro
                        mRetorno = 1
                  Else
                        ' The three mte columns are copied without NULL checks. Every other column
                        ' maps NULL to an empty string or 0.
                        mmteCodEmpresa = mDset.Fields("MteCodEmpresa").Value
                        mmteCodPessoa = mDset.Fields("mteCodPessoa").Value
                        mmteNroFilial = mDset.Fields("mteNroFilial").Value

                        If IsDBNull(mDset.Fields("pfuTipoSalario").Value) Then
                              mTipoSalario = ""
                        Else
                              mTipoSalario = mDset.Fields("pfuTipoSalario").Value
                        End If

                        If IsDBNull(mDset.Fields("pffValorSalario").Value) Then
                              mValorSalarioPFF = 0
                        Else
                              ' Numeric columns go through CR_fFormataValor before assignment.
                              mValorSalarioPFF = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("pffValorSalario").Value)
                        End If

                        If IsDBNull(mDset.Fields("ChMensal").Value) Then
                              mChMensal = 0
                        Else
                              mChMensal = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ChMensal").Value)
                        End If

                        If IsDBNull(mDset.Fields("CodGrupo").Value) Then
                              mCodGrupo = ""
                        Else
                              mCodGrupo = mDset.Fields("CodGrupo").Value
                        End If

                        If IsDBNull(mDset.Fields("CodClasse").Value) Then
                              mCodClasseCCC = ""
                        Else
                              mCodClasseCCC = mDset.Fields("CodClasse").Value
                        End If

                        If IsDBNull(mDset.Fields("CodTabela").Value) Then
                              mCodTabelaCCC = ""
                        Else
                              mCodTabelaCCC = mDset.Fields("CodTabela").Value
                        End If

                        If IsDBNull(mDset.Fields("NroNivel").Value) Then
                              mNroNivelCTN = 0
                        Else
                              mNroNivelCTN = mDset.Fields("NroNivel").Value
                        End If

                        If IsDBNull(mDset.Fields("ValorNivel").Value) Then
                              mValorNivelCTN = 0
                        Else
                              mValorNivelCTN = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorNivel").Value)
                        End If

                        If IsDBNull(mDset.Fields("NroNiveisPorClasse").Value) Then
                              mNroNiveisPorClasse = 0
                        Else
                              ' The formatted value is assigned to a Short field.
                              mNroNiveisPorClasse = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("NroNiveisPorClasse").Value)
                        End If

                        mRetorno = 0
                  End If
            End If
            Exit Sub

Erro_Move:
            ' Errors are shown and Retorno is set to 2. Fields copied before the failing column
            ' keep their new values.
            Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
            mRetorno = 2

      End Sub


      ''' <summary>
      ''' Deletes every CES_FAIXAS_RTG row whose CodEmpresa equals mCodEmpresa, for all people. It
      ''' sets Retorno to 0 on success and 2 on failure.
      ''' </summary>
      Public Sub Exclui()
            On Error GoTo Erro_Excui
            Dim vSQL As String
            Dim tabela As CRSql80.CRSql

            vSQL = "DELETE FROM CES_FAIXAS_RTG"
            vSQL = vSQL & " WHERE "
            ' Example: with CodEmpresa "01", all rows of company "01" are removed, whatever
            ' CodPessoa holds.
            vSQL = vSQL & " CodEmpresa =$[" & mCodEmpresa & "]"

            tabela = CR77Lib.oSQL
            If (tabela.CR_Traduz(vSQL, False)) Then
                  mCnx.Execute(tabela.CR_SQLGerado, , -1)
            Else
                  Call CR77Lib.oErr.CR_ExibeErros(1019, tabela.CR_MsgErro & vbNewLine & tabela.CR_SQLGerado, 16, "Método: Exclui", 0)
                  mRetorno = 2
                  Exit Sub
            End If

            tabela = Nothing
            mRetorno = 0
            Exit Sub

Erro_Excui:
            Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
            mRetorno = 2

      End Sub

      ''' <summary>
      ''' Advances to the next MontaSet row and copies it. Example: with 3 rows, MontaSet loads row
      ''' 1, two calls load rows 2 and 3 with Retorno 0, and a third call hits EOF and sets Retorno
      ''' 1. Runtime errors are skipped by Resume Next rather than reported.
      ''' </summary>
      Public Sub LeProximo()
            On Error Resume Next

            'verifica se o objeto foi instanciado (construtor Class)
            If mDset Is Nothing Then
                  'nao handle de dataSet
                  mRetorno = 1
            Else
                  'move para o proximo
                  mDset.MoveNext()

                  'verifica se retornou algum registro
                  If mDset.EOF Then
                        'nao ha registro
                        mRetorno = 1
                  Else
                        Call sMoveDados()
                  End If
            End If

      End Sub

      Private Sub Class_Initialize_VB6()
      End Sub

      ''' <summary>
      ''' Drops the recordset and connection references without calling Close on either.
      ''' </summary>
      Private Sub Class_Terminate_VB6()
            On Error Resume Next
            mDset = Nothing
            mCnx = Nothing
      End Sub


      ''' <summary>
      ''' Starts every string at "", so SQL built before a setter is called contains empty markers.
      ''' mTipoBanco is set to -1, which blocks queries until BDClasse is assigned.
      ''' </summary>
      Public Sub New()
            MyBase.New()
            mChaveExiste = False
            mBuscaChave = False
            mCnx = Nothing
            mDset = Nothing
            mTipoBanco = -1
            mCodEmpresa = ""
            mCodClasse = ""
            mCodTabela = ""
            mEnqFaixa = ""
            mCodEmpCargo = ""
            mCodEmpHorar = ""
            mCodLotacao = ""
            mmteCodEmpresa = ""
            mTipoSalario = ""
            mCodGrupo = ""
            mCodClasseCCC = ""
            mCodTabelaCCC = ""
            mSqlFilial = ""
            mSqlLotacao = ""
            mSqlGrupo = ""
            mSqlCargo = ""
            mSqlTpPess = ""
            mSqlSituacao = ""
            mSqlCodPessoa = ""
            Class_Initialize_VB6()
      End Sub

      ''' <summary>
      ''' Runs the same cleanup as Class_Terminate_VB6 through Dispose(True), then tells the garbage
      ''' collector to skip finalization.
      ''' </summary>
      Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
      End Sub

      ''' <summary>
      ''' The disposing flag is not consulted; every call just drops the two database references.
      ''' </summary>
      Protected Overridable Sub Dispose(disposing As Boolean)
            Class_Terminate_VB6()
      End Sub
End Class
