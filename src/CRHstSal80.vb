' CRHstSal80: the salary-history engine of the maker's library. Keeps the history of a person's
' salary (RGL_HISTORICO_SALARIAL) and bonuses (RGL_HISTORICO_GRATIFICACAO), asks the date and reason
' of a change and applies it to the person's current position/salary (PESSOA_FIS_FUNC) and bonuses
' (GRATIF_PESSOA).
Namespace Global.CRHstSal80

    ''' <summary>
    ''' CR_PedeDadosHistorico returns one of these. CR_fRetornoCancelar and HSTA_Abandona share 0,
    ''' so either name matches a cancelled dialog. Only crHSDispensaHistorico (2) sets the flag that
    ''' makes the update methods skip the history row.
    ''' </summary>
    Public Enum crEnumHSTipoRetorno
        CR_fRetornoCancelar = 0
        HSTA_Abandona = 0
        crHSGeraHistorico = 1
        crHSDispensaHistorico = 2
    End Enum

    ''' <summary>
    ''' Every method of CRHistoricoSalarial tests only for value 1, which selects the bonus table
    ''' RGL_HISTORICO_GRATIFICACAO. Value 0 and any other value select the salary table.
    ''' </summary>
    Public Enum crEnumHSSelectSet
        crSetSalario = 0
        CR_HS_SET_SALARIO = 0
        crHSSTodas = 0
        SelecionaTodos = 0
        crHSSGratificacoes = 1
        CR_HS_SET_GRATIFICACAO = 1
        CRI_HSTang = 1
        SelecionaGratificacoes = 1
    End Enum

    ' 1: the person's rows by change date and reason; 2: by registration, then date;
    ' 3: one row by its key (date and reason, and table/bonus for bonuses).
    Public Enum crEnumHSModoSet
        ''' <summary>
        ''' CR_MontaSet tests for mode 3 first and then mode 2. Every other value, value 1 and its
        ''' aliases included, gets the date-and-reason order.
        ''' </summary>
        crHSInicializaVirtual = 1
        CRI_aCodPessoa = 1
        crSetSetOrdAltMotivo = 1
        Histórico = 1
        crHSNovoRegistro = 2
        crSetSetOrdRegistro = 2
        HistóricoNovo = 2
        CR_HS_SET_MODO_EDICAO = 3
    End Enum

    ' Normal: the user types the change date; RealTime: the caller has set CR_aDataAlteracao.
    Public Enum crEnumHSModoHistorico
        CR_fModoHistExcluir = 0
        MHORealTime = 1
    End Enum

    ''' <summary>
    ''' CR_AtualizaGratificacao tests only for 3. Modes 1 and 2 both take the same path: delete the
    ''' row, then insert it again.
    ''' </summary>
    Public Enum crEnumHSModoAlteracao
        CR_fModoIncluir = 1
        CR_fModoAlterar = 2
        CR_fModoExcluir = 3
    End Enum

    Public Enum crEnumHsRet
        crHstOk = 0
    End Enum

    Public Module CRHST
        ''' <summary>
        ''' Both equal 0, the value the history class leaves in CR_oRetorno on success.
        ''' </summary>
        Public Const CR_OK As Integer = 0
        Public Const CRServicoOK As Integer = 0
        ''' <summary>
        ''' This is the 0 reply of CR_PedeDadosHistorico, so a caller can compare the dialog's
        ''' answer with it.
        ''' </summary>
        Public Const crHSCancela As crEnumHSTipoRetorno = crEnumHSTipoRetorno.CR_fRetornoCancelar
        Public Const CRHSAlteracao As crEnumHSModoAlteracao = crEnumHSModoAlteracao.CR_fModoAlterar
        Public Const CRHSExclusao As crEnumHSModoAlteracao = crEnumHSModoAlteracao.CR_fModoExcluir
        ' Tabs of the history screen (P_hslTabAtiva) and the sets they show.
        Public Const CR_SAL As crEnumHSSelectSet = crEnumHSSelectSet.crSetSalario
        ''' <summary>
        ''' CR_GRAT is 1, the one set value that makes the history class use the bonus tables.
        ''' </summary>
        Public Const CR_GRAT As crEnumHSSelectSet = crEnumHSSelectSet.crHSSGratificacoes
        ''' <summary>
        ''' These two are plain Short tab numbers with no member in the set enumeration. Passed as a
        ''' set, any value other than 1 reads and writes the salary tables.
        ''' </summary>
        Public Const CR_REM_COMPL As Short = 2
        Public Const CR_GRADE As Short = 3
        ''' <summary>
        ''' Mode 3 makes CR_MontaSet load the single row that matches the record's full key.
        ''' </summary>
        Public Const CR_PRI As crEnumHSModoSet = crEnumHSModoSet.CR_HS_SET_MODO_EDICAO
        ' Edit modes given to CR_Salva: 1 inserts, any other updates.
        Public Const CR_SEM_MODO As Short = 0
        ''' <summary>
        ''' CR_Salva compares pModo only with CR_INCLUI. So CR_EDITA and CR_SEM_MODO both require
        ''' the row to exist already.
        ''' </summary>
        Public Const CR_INCLUI As Short = 1
        Public Const CR_EDITA As Short = 2
    End Module

    ''' <summary>
    ''' The caller sets the connection and calls CR_Inicializa, then fills the CR_a fields and calls
    ''' one method per step; every method except CR_Inicializa and CR_PedeDadosHistorico catches its
    ''' own errors and reports 0, 1 or 2 through CR_oRetorno. Reads copy the current row into the
    ''' same CR_a fields that writes use as key and values, so a row read and then saved goes back
    ''' under the same key.
    ''' </summary>
    Public Class CRHistoricoSalarial
        ''' <summary>
        ''' Only these table names are joined into the SQL text. Every record value goes to the
        ''' database as a positional parameter.
        ''' </summary>
        Private Const TAB_SAL As String = "RGL_HISTORICO_SALARIAL"
        Private Const TAB_GRAT As String = "RGL_HISTORICO_GRATIFICACAO"

        ' inputs
        Public CR_iBDConexao As ADODB.Connection
        Public CR_iBDClasse As Integer
        Public CR_iModoDoHistorico As crEnumHSModoHistorico
        Public CR_iDataLimite As Object = ""
        Public CR_iPodeDispensar As Boolean = True
        ' output: 0 ok, 1 no (more) rows, 2 error
        Public CR_oRetorno As Integer

        ' record
        Public CR_aCodPessoa As Integer
        ''' <summary>
        ''' Company, branch, registration and record numbers belong to no key here. Each read
        ''' refreshes them, and each history row written copies them.
        ''' </summary>
        Public CR_aCodEmpresa As String = ""
        Public CR_aCodEmpresaCargo As String = ""
        Public CR_aNroFilial As Integer
        Public CR_aNroMatricula As Long
        Public CR_aNroRegistro As Long
        ''' <summary>
        ''' Holds a typed date string or a Date. An empty value reaches the database as NULL through
        ''' fData, and an equality test against NULL in a WHERE clause finds no row.
        ''' </summary>
        Public CR_aDataAlteracao As Object = ""
        Public CR_aCodMotivo As String = ""
        ''' <summary>
        ''' This field is shared by both sets. Salary writes and CR_Salva of a bonus both take their
        ''' variation from it, and sMoveDados refills it from whichever set was read.
        ''' </summary>
        Public CR_aVariacaoPercentual As Double
        Public CR_aHSCodCargo As String = ""
        Public CR_aHSCodClasse As String = ""
        Public CR_aHSCodGrupo As String = ""
        Public CR_aHSCodTabela As String = ""
        Public CR_aHSDataVigencia As Object = ""
        Public CR_aHSDenominacao As String = ""
        Public CR_aHSNroNivel As Short
        Public CR_aHSValorSalario As Double
        Public CR_aHGCodTabela As String = ""
        Public CR_aHGCodGratificacao As String = ""
        Public CR_aHGDataVigencia As Object = ""
        Public CR_aHGDenominacao As String = ""
        Public CR_aHGValorGratificacao As Double
        ''' <summary>
        ''' CR_AtualizaGratificacao writes this field, while CR_Salva writes CR_aVariacaoPercentual.
        ''' After a bonus read the two hold the same value.
        ''' </summary>
        Public CR_aHGVariacaoPercentual As Double
        Public CR_aHGCodRubrica As Integer
        Public CR_aHGAtoDesignacao As String = ""
        Public CR_aHGAtoDispensa As String = ""
        Public CR_aHGAtoIncorporacao As String = ""
        Public CR_aHGIncorporaFuncao As Short
        Public CR_aHGDataIniFuncConf As Object = ""
        Public CR_aHGDataFimFuncConf As Object = ""
        Public CR_aHGDataIncorporacao As Object = ""
        Public CR_aHGValorIncorporacao As Double

        ''' <summary>
        ''' The cursor shared by CR_MontaSet, CR_LeProximo and sMoveDados. Clearing it first means a
        ''' failed query leaves no old rows for CR_LeProximo to walk.
        ''' </summary>
        Private mDset As ADODB.Recordset
        ''' <summary>
        ''' Only CR_PedeDadosHistorico sets this flag, and CR_Inicializa clears it. It then applies
        ''' to every update call until one of them runs again.
        ''' </summary>
        Private mDispensado As Boolean

        Public Function CR_Inicializa() As Boolean
            mDset = Nothing
            mDispensado = False
            ' A connection State of 0 is ADO's closed state. A missing or closed connection fails
            ' with return code 2.
            If CR_iBDConexao Is Nothing OrElse CR_iBDConexao.State = 0 Then
                CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: CR_Inicializa", 1)
                CR_oRetorno = 2
                Return False
            End If
            CR_oRetorno = 0
            Return True
        End Function

        ' Asks the date and reason of the change; the reply says whether a history row is written.
        Public Function CR_PedeDadosHistorico() As crEnumHSTipoRetorno
            ' The dialog receives this object. Its reply is read only after ShowDialog returns,
            ' and the dialog is disposed before the method returns.
            Using dlg As New fDadosHistorico(Me)
                dlg.ShowDialog()
                ' Any reply other than crHSDispensaHistorico clears the flag, a cancel included.
                mDispensado = (dlg.Resposta = crEnumHSTipoRetorno.crHSDispensaHistorico)
                Return dlg.Resposta
            End Using
        End Function

        ''' <summary>
        ''' Builds the query for the set and mode, runs it, and loads the first row into the record
        ''' fields. Example: a person with no rows leaves CR_oRetorno at 1 and the fields unchanged.
        ''' </summary>
        Public Sub CR_MontaSet(ByVal pSet As crEnumHSSelectSet, Optional ByVal pModo As crEnumHSModoSet = crEnumHSModoSet.crHSInicializaVirtual)
            On Error GoTo Erro
            Dim sql As String
            mDset = Nothing
            If pSet = crEnumHSSelectSet.crHSSGratificacoes Then
                sql = "SELECT * FROM " & TAB_GRAT & " WHERE CodPessoa = ?"
            Else
                sql = "SELECT * FROM " & TAB_SAL & " WHERE CodPessoa = ?"
            End If
            ' The single-row lookup filters on the full key. That is three values for salary
            ' (person, date, reason) and five for bonuses (those three plus table and bonus).
            If pModo = crEnumHSModoSet.CR_HS_SET_MODO_EDICAO Then
                sql &= " AND DataAlteracao = ? AND CodMotivo = ?"
                If pSet = crEnumHSSelectSet.crHSSGratificacoes Then
                    sql &= " AND CodTabela = ? AND CodGratificacao = ?"
                    ' The parameters bind by position, so their order must follow the order of the
                    ' ? marks in the SQL.
                    mDset = fExecuta(sql, CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo, CR_aHGCodTabela, CR_aHGCodGratificacao)
                Else
                    mDset = fExecuta(sql, CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo)
                End If
            Else
                If pModo = crEnumHSModoSet.crHSNovoRegistro Then
                    ' NroRegistro sorts first, so the rows are grouped by registration and ordered
                    ' by date within each group.
                    sql &= " ORDER BY NroRegistro, DataAlteracao, CodMotivo"
                Else
                    sql &= " ORDER BY DataAlteracao, CodMotivo"
                End If
                mDset = fExecuta(sql, CR_aCodPessoa)
            End If
            ' sMoveDados sets CR_oRetorno to 0 when a row is loaded and to 1 when the set is
            ' empty.
            sMoveDados(pSet)
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_MontaSet", 0)
            CR_oRetorno = 2
        End Sub

        ''' <summary>
        ''' pSet must be the set given to the last CR_MontaSet, because sMoveDados chooses by pSet
        ''' which columns it reads.
        ''' </summary>
        Public Sub CR_LeProximo(ByVal pSet As crEnumHSSelectSet)
            On Error GoTo Erro
            ' Example with two rows: CR_MontaSet loads row 1, the first call loads row 2, the
            ' second moves to EOF and gets 1 from sMoveDados, and every later call returns 1 here
            ' without moving.
            If mDset Is Nothing OrElse mDset.EOF Then
                CR_oRetorno = 1
                Exit Sub
            End If
            mDset.MoveNext()
            sMoveDados(pSet)
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_LeProximo", 0)
            CR_oRetorno = 2
        End Sub

        ' Writes one history row as typed on the history screen: pModo 1 inserts, other modes update.
        Public Sub CR_Salva(ByVal pSet As crEnumHSSelectSet, ByVal pModo As Short)
            On Error GoTo Erro
            ' The existence check uses the key in the current CR_a fields. An insert over an
            ' existing key passes 15 to CR_ExibeErros, and an update of a missing key passes 45.
            Dim existe As Boolean = Not fBuscaChave(pSet).EOF
            If pModo = CR_INCLUI Then
                If existe Then
                    CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Método: CR_Salva", 1)
                    CR_oRetorno = 2
                    Exit Sub
                End If
            ElseIf Not existe Then
                CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: CR_Salva", 1)
                CR_oRetorno = 2
                Exit Sub
            End If
            If pSet = crEnumHSSelectSet.crHSSGratificacoes Then
                ' Both write paths delete and then insert. An update therefore replaces the whole
                ' row with the current fields.
                sGravaHistGrat(CR_aHGValorGratificacao, CR_aVariacaoPercentual)
            Else
                sGravaHistSal()
            End If
            CR_oRetorno = 0
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_Salva", 0)
            CR_oRetorno = 2
        End Sub

        ''' <summary>
        ''' A key with no matching row deletes nothing and still sets 0.
        ''' </summary>
        Public Sub CR_Exclui(ByVal pSet As crEnumHSSelectSet)
            On Error GoTo Erro
            If pSet = crEnumHSSelectSet.crHSSGratificacoes Then
                fExecuta("DELETE FROM " & TAB_GRAT & " WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ? AND CodTabela = ? AND CodGratificacao = ?",
                         CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo, CR_aHGCodTabela, CR_aHGCodGratificacao)
            Else
                fExecuta("DELETE FROM " & TAB_SAL & " WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?",
                         CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo)
            End If
            CR_oRetorno = 0
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_Exclui", 0)
            CR_oRetorno = 2
        End Sub

        ' Applies a change of position/salary: the history row (unless the dialog dispensed it) and
        ' the person's current position, class, level, activity group, table date and salary.
        Public Sub CR_AtualizaCargoSalario()
            On Error GoTo Erro
            ' The history row is written before the current position. If that write fails, the
            ' error handler skips the UPDATE.
            If Not mDispensado Then sGravaHistSal()
            ' pffCodTabSalarial takes CR_aHSCodGrupo and pffDtVigTabSal takes CR_aHSDataVigencia.
            ' The history row stores CodGrupo and CodTabela in separate columns.
            fExecuta("UPDATE PESSOA_FIS_FUNC SET pffCodCargo = ?, pffCodClasse = ?, pffNivelSalarial = ?, pffCodTabSalarial = ?, pffDtVigTabSal = ?, pffValorSalario = ? WHERE pffCodPessoa = ?",
                     CR_aHSCodCargo, CR_aHSCodClasse, CInt(CR_aHSNroNivel), CR_aHSCodGrupo, fData(CR_aHSDataVigencia), CR_aHSValorSalario, CR_aCodPessoa)
            CR_oRetorno = 0
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_AtualizaCargoSalario", 0)
            CR_oRetorno = 2
        End Sub

        ' Include/alter writes the person's bonus; exclude removes it (history keeps a zero value).
        Public Sub CR_AtualizaGratificacao(ByVal pModo As crEnumHSModoAlteracao)
            On Error GoTo Erro
            ' Exclusion removes every row of that table and bonus, whatever its effective date.
            ' The history row records the change with value 0.
            If pModo = crEnumHSModoAlteracao.CR_fModoExcluir Then
                fExecuta("DELETE FROM GRATIF_PESSOA WHERE gpsCodPessoa = ? AND gpsCodTabela = ? AND gpsCodGratificacao = ?",
                         CR_aCodPessoa, CR_aHGCodTabela, CR_aHGCodGratificacao)
                If Not mDispensado Then sGravaHistGrat(0, CR_aHGVariacaoPercentual)
            Else
                ' Only the row with the same effective date is replaced. Example: with rows at two
                ' effective dates, altering one of them leaves the other in place.
                fExecuta("DELETE FROM GRATIF_PESSOA WHERE gpsCodPessoa = ? AND gpsCodTabela = ? AND gpsDataVigencia = ? AND gpsCodGratificacao = ?",
                         CR_aCodPessoa, CR_aHGCodTabela, fData(CR_aHGDataVigencia), CR_aHGCodGratificacao)
                fExecuta("INSERT INTO GRATIF_PESSOA (gpsCodPessoa, gpsCodTabela, gpsDataVigencia, gpsCodGratificacao, gpsCodRubrica, gpsAtoDesignacao, gpsAtoDispensa, gpsAtoIncorporacao, gpsIncorporaFuncao, gpsDataIniFuncConf, gpsDataFimFuncConf, gpsDataIncorporacao, gpsValorIncorporacao) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)",
                         CR_aCodPessoa, CR_aHGCodTabela, fData(CR_aHGDataVigencia), CR_aHGCodGratificacao, CR_aHGCodRubrica,
                         CR_aHGAtoDesignacao, CR_aHGAtoDispensa, CR_aHGAtoIncorporacao, CInt(CR_aHGIncorporaFuncao),
                         fData(CR_aHGDataIniFuncConf), fData(CR_aHGDataFimFuncConf), fData(CR_aHGDataIncorporacao), CR_aHGValorIncorporacao)
                If Not mDispensado Then sGravaHistGrat(CR_aHGValorGratificacao, CR_aHGVariacaoPercentual)
            End If
            CR_oRetorno = 0
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_AtualizaGratificacao", 0)
            CR_oRetorno = 2
        End Sub

        ''' <summary>
        ''' Changes only the rubric of one row matched by its full key. It writes no history row and
        ''' ignores the dispensed flag.
        ''' </summary>
        Public Sub CR_AlteraCodRubrica()
            On Error GoTo Erro
            fExecuta("UPDATE GRATIF_PESSOA SET gpsCodRubrica = ? WHERE gpsCodPessoa = ? AND gpsCodTabela = ? AND gpsDataVigencia = ? AND gpsCodGratificacao = ?",
                     CR_aHGCodRubrica, CR_aCodPessoa, CR_aHGCodTabela, fData(CR_aHGDataVigencia), CR_aHGCodGratificacao)
            CR_oRetorno = 0
            Exit Sub
Erro:
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CR_AlteraCodRubrica", 0)
            CR_oRetorno = 2
        End Sub

        ' ---- internal ----

        ' Replaces the salary history row of the record's key.
        Private Sub sGravaHistSal()
            ' The delete followed by the insert keeps one row per key. This sub has no error
            ' handler of its own, so an error passes to the calling method's handler, which sets
            ' 2.
            fExecuta("DELETE FROM " & TAB_SAL & " WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?",
                     CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo)
            fExecuta("INSERT INTO " & TAB_SAL & " (CodPessoa, DataAlteracao, CodMotivo, CodEmpresaCargo, CodCargo, Denominacao, CodGrupo, CodClasse, CodTabela, DataVigencia, NroNivel, ValorSalario, VariacaoPercentual, CodEmpresa, NroFilial, NroMatricula, NroRegistro) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                     CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo, CR_aCodEmpresaCargo, CR_aHSCodCargo, CR_aHSDenominacao,
                     CR_aHSCodGrupo, CR_aHSCodClasse, CR_aHSCodTabela, fData(CR_aHSDataVigencia), CInt(CR_aHSNroNivel), CR_aHSValorSalario,
                     CR_aVariacaoPercentual, CR_aCodEmpresa, CR_aNroFilial, CR_aNroMatricula, CR_aNroRegistro)
        End Sub

        ' Replaces the bonus history row of the record's key.
        Private Sub sGravaHistGrat(ByVal pValor As Double, ByVal pVariacao As Double)
            ' Callers choose pValor and pVariacao. An exclusion passes 0 as the value, and
            ' CR_Salva passes CR_aVariacaoPercentual.
            fExecuta("DELETE FROM " & TAB_GRAT & " WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ? AND CodTabela = ? AND CodGratificacao = ?",
                     CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo, CR_aHGCodTabela, CR_aHGCodGratificacao)
            fExecuta("INSERT INTO " & TAB_GRAT & " (CodPessoa, DataAlteracao, CodMotivo, CodEmpresaCargo, CodTabela, CodGratificacao, DataVigencia, Denominacao, ValorGratificacao, VariacaoPercentual, CodEmpresa, NroFilial, NroMatricula, NroRegistro, CodRubrica, AtoDesignacao, AtoDispensa, AtoIncorporacao, IncorporaFuncao, DataIniFuncConf, DataFimFuncConf, DataIncorporacao, ValorIncorporacao) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                     CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo, CR_aCodEmpresaCargo, CR_aHGCodTabela, CR_aHGCodGratificacao,
                     fData(CR_aHGDataVigencia), CR_aHGDenominacao, pValor, pVariacao, CR_aCodEmpresa, CR_aNroFilial, CR_aNroMatricula,
                     CR_aNroRegistro, CR_aHGCodRubrica, CR_aHGAtoDesignacao, CR_aHGAtoDispensa, CR_aHGAtoIncorporacao,
                     CInt(CR_aHGIncorporaFuncao), fData(CR_aHGDataIniFuncConf), fData(CR_aHGDataFimFuncConf),
                     fData(CR_aHGDataIncorporacao), CR_aHGValorIncorporacao)
        End Sub

        ''' <summary>
        ''' Uses the same key as the DELETE in the write subs. Callers test only EOF.
        ''' </summary>
        Private Function fBuscaChave(ByVal pSet As crEnumHSSelectSet) As ADODB.Recordset
            If pSet = crEnumHSSelectSet.crHSSGratificacoes Then
                Return fExecuta("SELECT CodPessoa FROM " & TAB_GRAT & " WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ? AND CodTabela = ? AND CodGratificacao = ?",
                                CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo, CR_aHGCodTabela, CR_aHGCodGratificacao)
            End If
            Return fExecuta("SELECT CodPessoa FROM " & TAB_SAL & " WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?",
                            CR_aCodPessoa, fData(CR_aDataAlteracao), CR_aCodMotivo)
        End Function

        Private Sub sMoveDados(ByVal pSet As crEnumHSSelectSet)
            ' NULL columns become "" for text and dates and 0 for numbers. So a NULL number cannot
            ' be told from 0.
            If mDset Is Nothing OrElse mDset.EOF Then
                CR_oRetorno = 1
                Exit Sub
            End If
            CR_aCodPessoa = fNum(mDset, "CodPessoa")
            CR_aDataAlteracao = fDataLida(mDset, "DataAlteracao")
            CR_aCodMotivo = fTxt(mDset, "CodMotivo")
            CR_aCodEmpresaCargo = fTxt(mDset, "CodEmpresaCargo")
            CR_aCodEmpresa = fTxt(mDset, "CodEmpresa")
            CR_aNroFilial = fNum(mDset, "NroFilial")
            CR_aNroMatricula = fNum(mDset, "NroMatricula")
            CR_aNroRegistro = fNum(mDset, "NroRegistro")
            If pSet = crEnumHSSelectSet.crHSSGratificacoes Then
                CR_aHGCodTabela = fTxt(mDset, "CodTabela")
                CR_aHGCodGratificacao = fTxt(mDset, "CodGratificacao")
                CR_aHGDataVigencia = fDataLida(mDset, "DataVigencia")
                CR_aHGDenominacao = fTxt(mDset, "Denominacao")
                CR_aHGValorGratificacao = fNum(mDset, "ValorGratificacao")
                CR_aHGVariacaoPercentual = fNum(mDset, "VariacaoPercentual")
                ' Copying the variation here means a following CR_Salva of the bonus set writes it
                ' back unchanged.
                CR_aVariacaoPercentual = CR_aHGVariacaoPercentual
                CR_aHGCodRubrica = fNum(mDset, "CodRubrica")
                CR_aHGAtoDesignacao = fTxt(mDset, "AtoDesignacao")
                CR_aHGAtoDispensa = fTxt(mDset, "AtoDispensa")
                CR_aHGAtoIncorporacao = fTxt(mDset, "AtoIncorporacao")
                CR_aHGIncorporaFuncao = fNum(mDset, "IncorporaFuncao")
                CR_aHGDataIniFuncConf = fDataLida(mDset, "DataIniFuncConf")
                CR_aHGDataFimFuncConf = fDataLida(mDset, "DataFimFuncConf")
                CR_aHGDataIncorporacao = fDataLida(mDset, "DataIncorporacao")
                CR_aHGValorIncorporacao = fNum(mDset, "ValorIncorporacao")
            Else
                CR_aHSCodCargo = fTxt(mDset, "CodCargo")
                CR_aHSDenominacao = fTxt(mDset, "Denominacao")
                CR_aHSCodGrupo = fTxt(mDset, "CodGrupo")
                CR_aHSCodClasse = fTxt(mDset, "CodClasse")
                CR_aHSCodTabela = fTxt(mDset, "CodTabela")
                CR_aHSDataVigencia = fDataLida(mDset, "DataVigencia")
                CR_aHSNroNivel = fNum(mDset, "NroNivel")
                CR_aHSValorSalario = fNum(mDset, "ValorSalario")
                CR_aVariacaoPercentual = fNum(mDset, "VariacaoPercentual")
            End If
            CR_oRetorno = 0
        End Sub

        Private Shared Function fTxt(ByVal rs As ADODB.Recordset, ByVal campo As String) As String
            Dim v As Object = rs.Fields(campo).Value
            If IsDBNull(v) OrElse v Is Nothing Then Return ""
            Return CStr(v)
        End Function

        Private Shared Function fNum(ByVal rs As ADODB.Recordset, ByVal campo As String) As Double
            Dim v As Object = rs.Fields(campo).Value
            If IsDBNull(v) OrElse v Is Nothing Then Return 0
            Return CDbl(v)
        End Function

        ' Dates come back as the program types them (dd/mm/yyyy).
        Private Shared Function fDataLida(ByVal rs As ADODB.Recordset, ByVal campo As String) As Object
            Dim v As Object = rs.Fields(campo).Value
            ' Returning "" for NULL lets fData turn it back into NULL when the row is saved.
            If IsDBNull(v) OrElse v Is Nothing Then Return ""
            Return Format(CDate(v), "dd/MM/yyyy")
        End Function

        ' A date typed as dd/mm/yyyy (or a Date) as a parameter value; empty gives NULL.
        Friend Shared Function fData(ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            ' A Date keeps only its day; the time of day is dropped.
            If TypeOf v Is Date Then Return CDate(v).Date
            Dim s As String = CStr(v).Trim()
            Dim d As Date
            ' The exact day-first formats are tried first with the invariant culture, so they win
            ' over the machine's culture. Only after they fail does TryParse use the current
            ' culture. Text that parses neither way becomes NULL instead of raising an error.
            If Date.TryParseExact(s, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd"},
                                  Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) _
               OrElse Date.TryParse(s, d) Then Return d.Date
            Return DBNull.Value
        End Function

        ' Runs one statement with its values as positional parameters.
        Private Function fExecuta(ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Recordset
            ' Each call builds a new Command on the shared connection. The recordset returned is
            ' what Execute gives.
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = CR_iBDConexao
            cmd.CommandText = sql
            cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            For i As Integer = 0 To valores.Length - 1
                Dim v As Object = valores(i)
                ' The ADO type comes from each value's runtime type. Strings, DBNull and any other
                ' type go as adVarChar with size 255.
                Dim tipo As ADODB.DataTypeEnum = ADODB.DataTypeEnum.adVarChar
                If TypeOf v Is Date Then
                    tipo = ADODB.DataTypeEnum.adDate
                ElseIf TypeOf v Is Double Then
                    tipo = ADODB.DataTypeEnum.adDouble
                ElseIf TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short Then
                    tipo = ADODB.DataTypeEnum.adInteger
                End If
                ' The names p0, p1 and so on are only labels. The values bind to the ? marks in
                ' the order they are given.
                cmd.Parameters.Append(cmd.CreateParameter("p" & i, tipo, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Return cmd.Execute()
        End Function
    End Class
End Namespace
