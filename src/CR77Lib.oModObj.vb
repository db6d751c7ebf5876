' CR77Lib.oModObj: the suite's look-ups and shared business routines (names of people,
' positions, tables, branches ...; options; vacancies; transport-voucher prices and stock).
Namespace Global.CR77Lib

    ''' <summary>
    ''' Look-ups and shared routines used across the suite. Most methods run a single parameterised
    ''' query through CRL_Valor, CRL_Consulta or CRL_Executa, with the arguments normalised first.
    ''' Text codes are trimmed, numeric codes pass through Val and CInt so a blank code becomes 0,
    ''' and sheet codes are padded to four digits. Some results come back through ByRef arguments or
    ''' the public CR_ValorPassagem, CR_retNomePessoa and CR_retMatricula fields rather than the
    ''' return value.
    ''' </summary>
    Public Class CRModObj

        ' Session context (set when the company starts).
        Public CR_NroWSAtual As Object
        Public CR_CodEmpresa As String = ""
        Public CR_TipoRestricao As Short
        ' Outputs of CR_fBuscaValorPassagem and CR_fGetNomePessoa.
        Public CR_ValorPassagem As Double
        ''' <summary>
        ''' CR_fGetNomePessoa resets both fields before querying, so after a miss they are empty
        ''' rather than holding the previous person's data.
        ''' </summary>
        Public CR_retNomePessoa As String = ""
        Public CR_retMatricula As String = ""

        ''' <summary>
        ''' Turns Nothing and DBNull into "", so name look-ups return "" both for a missing row and
        ''' for a NULL column.
        ''' </summary>
        Private Function Texto(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return CStr(v)
        End Function

        ''' <summary>
        ''' s starts as "" and the Boolean from the option reader is dropped. An unset option
        ''' therefore reads as "", and the trimmed text is compared by the callers.
        ''' </summary>
        Private Function Opcao(ByVal pGrupo As Integer, ByVal pOpcao As Integer) As String
            Dim s As Object = ""
            oFAD.CR_fGetOpcaoModulo(pGrupo, pOpcao, s)
            Return Trim(s & "")
        End Function

        Public Function GetTextBoxValue(ByVal pControle As Object) As String
            Return CRLib80.CRBiblioteca.GetTextBoxValue(pControle)
        End Function

        ' ---- names ----
        Public Function CR_fGetNomePessoa(ByVal pCodPessoa As Object) As String
            ' CInt(Val(...)) turns a blank or non-numeric code into 0, which is then looked up as
            ' person 0.
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT pesNomeExtenso, pesMatrExterna FROM PESSOA_PESS WHERE pesCodPessoa = ?", CInt(Val(pCodPessoa & "")))
            CR_retNomePessoa = "" : CR_retMatricula = ""
            If Not rs.EOF Then
                CR_retNomePessoa = Texto(rs.Fields("pesNomeExtenso").Value)
                CR_retMatricula = Texto(rs.Fields("pesMatrExterna").Value)
            End If
            ' Only the name is returned; the registration number is read from CR_retMatricula
            ' after the call.
            Return CR_retNomePessoa
        End Function

        Public Function CR_f76GetNomeCargo(ByVal pCodEmpresa As String, ByVal pCodCargo As Object) As String
            ' The position code is trimmed before matching, and a missing row or NULL name gives
            ' "".
            Return Texto(CRL_Valor("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", pCodEmpresa & "", Trim(pCodCargo & "")))
        End Function

        Public Function CR_fGetNomeGrupoAtividade(ByVal pCodGrupo As Object) As String
            ' The company comes from P_EmpCargo, not from a parameter, unlike CR_f76GetNomeCargo.
            Return Texto(CRL_Valor("SELECT Denominacao FROM CES_GRUPO_ATIVIDADE WHERE CodEmpresa = ? AND CodGrupo = ?", P_EmpCargo & "", Trim(pCodGrupo & "")))
        End Function

        Public Function CR_f76GetNomeTabSal(ByVal pCodEmpresa As String, ByVal pCodGrupo As Object, ByVal pCodTabela As Object) As String
            Return Texto(CRL_Valor("SELECT Denominacao FROM CES_TABSAL_HEADER WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ?", pCodEmpresa & "", Trim(pCodGrupo & ""), Trim(pCodTabela & "")))
        End Function

        Public Function CR_fGetNomeSindicato(ByVal pCodSindicato As Object) As String
            Return Texto(CRL_Valor("SELECT sinNomeSindicato FROM SINDICATO WHERE sinCodSindicato = ?", Trim(pCodSindicato & "")))
        End Function

        Public Function CR_fGetNomeFilial(ByVal pNroFilial As Object) As String
            ' The branch is looked up in the session company, CR77LibLogin.HSIS.CodEmpresa.
            Return Texto(CRL_Valor("SELECT filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND filNroFilial = ?", CR77LibLogin.HSIS.CodEmpresa & "", CInt(Val(pNroFilial & ""))))
        End Function

        Public Function CR_fGetRubNome(ByVal pCodEmpresa As String, ByVal pCodRubrica As Object) As String
            Return Texto(CRL_Valor("SELECT rubDenominacao FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", pCodEmpresa & "", CInt(Val(pCodRubrica & ""))))
        End Function

        ' Name of transport line pCodLinha (pModo 1: "" when the line is disabled).
        Public Function CR_f77GetNomeLinha(ByVal pCodLinha As Object, Optional ByVal pModo As Integer = 0) As String
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT linDenominacao, linHabilitado FROM LINHA WHERE linCodLinha = ?", Trim(pCodLinha & ""))
            If rs.EOF Then Return ""
            ' A nonzero linHabilitado marks the line as disabled. With flag "1", pModo 1 gives ""
            ' while pModo 0 still gives the name; a NULL or empty flag reads as 0.
            If pModo = 1 AndAlso Val(Texto(rs.Fields("linHabilitado").Value)) <> 0 Then Return ""
            Return Texto(rs.Fields("linDenominacao").Value)
        End Function

        ' Description of item pCodigo of characteristic pCaracteristica (e.g. "HSTSALAR", reasons of salary change).
        Public Function CR_fGetDescrCarac(ByVal pCaracteristica As String, ByVal pCodigo As Object) As String
            ' carCodigo selects the characteristic and carItem the entry within it, so the same
            ' item code can mean different things under different characteristics.
            Return Texto(CRL_Valor("SELECT carDescricao FROM CR_CARACTERISTICA WHERE carCodigo = ? AND carItem = ?", pCaracteristica & "", Trim(pCodigo & "")))
        End Function

        ' ---- person ----
        Public Function CR_fGetTipoPessoa(ByVal pCodPessoa As Object) As String
            Return Texto(CRL_Valor("SELECT pesTipoPessoa FROM PESSOA_PESS WHERE pesCodPessoa = ?", CInt(Val(pCodPessoa & ""))))
        End Function

        ' Link kind of person type pTipoPessoa: 1 employee (eSocial S-2206), 2 non-employee (S-2306), 0 other.
        Public Function CR_f77GetTipoVinculo(ByVal pTipoPessoa As Object) As Short
            ' Val("") is 0, so an unknown person type or a NULL column gives 0, the "other" kind.
            Return CShort(Val(Texto(CRL_Valor("SELECT tppTipoVinculo FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", Trim(pTipoPessoa & "")))))
        End Function

        Public Function CR_fGetCodLotPessoa(ByVal pCodPessoa As Object) As String
            Return Texto(CRL_Valor("SELECT pfuCodLotacao FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", CInt(Val(pCodPessoa & ""))))
        End Function

        Public Function CR_fGetNroRegistro(ByVal pCodPessoa As Object) As Integer
            ' A person without a registration row gives 0.
            Return CInt(Val(Texto(CRL_Valor("SELECT pffNroRegistro FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", CInt(Val(pCodPessoa & ""))))))
        End Function

        ' Twelfths (months, at most 12) the person worked in the year ending on pData; -1 when it cannot be told.
        Public Function CR_fGetAvosPessoa(ByVal pCodPessoa As Object, ByVal pData As Object, ByVal pModo As Integer) As Short
            Dim d As Date, adm As Date
            ' -1 when either the reference date or the contract start cannot be read as a date,
            ' including a missing row.
            If Not oLib.CRL_fConverteData(pData, d) Then Return -1
            Dim v As Object = CRL_Valor("SELECT pfuDtInicioContrato FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", CInt(Val(pCodPessoa & "")))
            If Not oLib.CRL_fConverteData(v, adm) Then Return -1
            ' Admission after the reference date counts no months.
            If adm > d Then Return 0
            ' Only the admission day matters: admitted on or before the 15th, that month counts in
            ' full; the reference date's day is ignored. Example: admitted 10/03/2023 and dated
            ' 31/12/2023 gives 0*12 + 12 - 3 + 1 = 10. Admitted 20/03/2023 gives 9.
            Dim meses As Integer = (d.Year - adm.Year) * 12 + d.Month - adm.Month + If(adm.Day <= 15, 1, 0)
            ' The result is clamped to 0..12. Admission on 10/01/2020 with date 31/12/2023
            ' computes 60 and returns 12.
            Return CShort(Math.Max(0, Math.Min(12, meses)))
        End Function

        ' ---- options ----
        ' Position codes are numeric when module option (3, 1) says so.
        Public Function CR_f76CodCargoNumerico() As Boolean
            ' Only the exact trimmed text "1" turns the option on; "S", "01" or an unset option
            ' all give False.
            Return Opcao(3, 1) = "1"
        End Function
        ' Class codes are numeric when module option (3, 2) says so.
        Public Function CR_f76CodClasseNumerica() As Boolean
            Return Opcao(3, 2) = "1"
        End Function

        Public Function CR_fGetParamGlobal(ByVal pNroParam As Integer) As String
            Dim v As Object = ""
            ' v starts as "" and the Boolean result is dropped, so a parameter that is not set
            ' comes back as "". The type is fixed at 0, and the key and sequence arguments are
            ' passed as "" and 0.
            oFAD.CR_fGetParametrosSistema(0, "", 0, pNroParam, v)
            Return v & ""
        End Function

        ' Edit mask pNro of scope pEscopo: pMascara/pFormato filled; 0 when found, > 0 when not.
        Public Function CR_fGetMascEdicao(ByVal pNro As Integer, ByVal pEscopo As String, ByRef pMascara As Object, ByRef pFormato As Object) As Short
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT mascara, formato FROM CR_MASCARA_EDICAO WHERE nroMascara = ? AND escopo = ?", pNro, pEscopo & "")
            ' 1 means not found, and pMascara and pFormato are left as the caller passed them.
            If rs.EOF Then Return 1
            pMascara = Texto(rs.Fields("mascara").Value)
            pFormato = Texto(rs.Fields("formato").Value)
            Return 0
        End Function

        ' Length of the lotação code prefix down to sub-division level pNivel (17 = whole code).
        Public Function CR_fNroPosLot(ByVal pNivel As Object) As Short
            ' Adds up the widths of every level up to pNivel. With widths 2, 3 and 4, level 2
            ' gives 5.
            Dim v As Object = CRL_Valor("SELECT SUM(tamanho) FROM CR_ESTRUTURA_LOTACAO WHERE codEmpresa = ? AND nivel <= ?", P_EmpLotac & "", CInt(Val(pNivel & "")))
            ' SUM over no rows is NULL, so a company with no structure defined falls back to the
            ' whole 17-character code.
            If v Is Nothing OrElse IsDBNull(v) Then Return 17
            Return CShort(v)
        End Function

        ' ---- payroll ----
        ' Sheet codes are the 4-digit text "0102"; callers pass it so or as the number 102.
        Public Function CR_fGetTipoFolha(ByVal pCodEmpresa As String, ByVal pCodFolha As Object) As Short
            ' Format(Val(x), "0000") makes "0102" and 102 the same key "0102", while a blank code
            ' becomes "0000". An unknown sheet gives type 0.
            Return CShort(Val(Texto(CRL_Valor("SELECT tpfTipoFolha FROM TIPO_FOLHA WHERE tpfCodEmpresa = ? AND tpfCodFolha = ?", pCodEmpresa & "", Format(Val(pCodFolha & ""), "0000")))))
        End Function

        Public Function CR_fGetNomeFolha(ByVal pCodEmpresa As String, ByVal pCodFolha As Object) As String
            Return Texto(CRL_Valor("SELECT tpfDenominacao FROM TIPO_FOLHA WHERE tpfCodEmpresa = ? AND tpfCodFolha = ?", pCodEmpresa & "", Format(Val(pCodFolha & ""), "0000")))
        End Function

        ' Benefit payroll kind of sheet pCodFolha (0 = not a benefit sheet).
        Public Function CR_f77GetFolhaBeneficio(ByVal pCodEmpresa As String, ByVal pCodFolha As Object) As Short
            Return CShort(Val(Texto(CRL_Valor("SELECT tpfFolhaBeneficio FROM TIPO_FOLHA WHERE tpfCodEmpresa = ? AND tpfCodFolha = ?", pCodEmpresa & "", Format(Val(pCodFolha & ""), "0000")))))
        End Function

        ' True when sheet pCodFolha is paid to this person type, salary type and receipt code (empty criterion = any).
        Public Function CR_fVerifFolha(ByVal pCodFolha As Object, ByVal pTipoPessoa As Object, ByVal pTipoSalario As Object, ByVal pCodRecebimento As Object) As Boolean
            ' Each of the three columns may hold a comma-separated list of accepted values. A
            ' missing sheet is never accepted.
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT tpfTipoPessoa, tpfTipoSalario, tpfCodRecebimento FROM TIPO_FOLHA WHERE tpfCodEmpresa = ? AND tpfCodFolha = ?", P_EmpTpFolha & "", Format(Val(pCodFolha & ""), "0000"))
            If rs.EOF Then Return False
            Return Aceita(rs.Fields("tpfTipoPessoa").Value, pTipoPessoa) AndAlso Aceita(rs.Fields("tpfTipoSalario").Value, pTipoSalario) AndAlso Aceita(rs.Fields("tpfCodRecebimento").Value, pCodRecebimento)
        End Function

        ''' <summary>
        ''' An empty criterion accepts any value. Otherwise the list is split on commas and each
        ''' entry is trimmed and compared exactly with the trimmed value. Example: criterion "1, 3"
        ''' accepts 3 but not "13", and letters compare case-sensitively.
        ''' </summary>
        Private Function Aceita(ByVal pCriterio As Object, ByVal pValor As Object) As Boolean
            Dim c As String = Trim(Texto(pCriterio))
            If c = "" Then Return True
            Return Array.IndexOf(c.Split(","c).Select(Function(x) Trim(x)).ToArray(), Trim(pValor & "")) >= 0
        End Function

        ' Rubric linked to payroll item pNome (e.g. "DiasVTrans") into pCodRubrica; False when none.
        Public Function CR_f77GetRubVinculo(ByVal pNome As String, ByRef pCodRubrica As Object) As Boolean
            ' The raw column value is handed back unconverted, so the caller gets whatever type
            ' the driver returns.
            Dim v As Object = CRL_Valor("SELECT rbvCodRubrica FROM RUBRICA_VINCULO WHERE rbvCodEmpresa = ? AND rbvNome = ?", P_EmpRubrica & "", pNome & "")
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            pCodRubrica = v
            Return True
        End Function

        ' ---- salary tables ----
        ' Table in force today for group pCodGrupo: pTipo 0 salary table (union pCodSind when the
        ' table kind pParam is 1), 1 reference table. pCodTabela = "" when none. False on error.
        Public Function CR_fGetTabSalVigente(ByVal pTipo As Integer, ByVal pCodGrupo As String, ByRef pCodTabela As Object, ByRef pDataVigencia As Object, ByVal pParam As Integer, ByVal pCodSind As Object) As Boolean
            ' Any exception is shown to the user as a run-time error and returns False. Finding no
            ' table still returns True with pCodTabela "".
            Try
                Dim sql As String
                Dim rs As ADODB.Recordset
                If pTipo = 1 Then
                    ' Only active validities dated today or earlier qualify. Sorting newest first
                    ' makes the first row, the only one read, the validity now in force.
                    sql = "SELECT V.CodTabela, V.DataVigencia FROM CES_TABREF_HEADER H, CES_TABREF_VIGENCIA V WHERE H.CodEmpresa = V.CodEmpresa AND H.CodGrupo = V.CodGrupo AND H.CodTabela = V.CodTabela AND H.CodEmpresa = ? AND H.CodGrupo = ? AND V.Ativa = 1 AND V.DataVigencia <= ? ORDER BY V.DataVigencia DESC"
                    rs = CRL_Consulta(sql, P_EmpCargo & "", pCodGrupo & "", Today)
                Else
                    sql = "SELECT V.CodTabela, V.DataVigencia FROM CES_TABSAL_HEADER H, CES_TABSAL_VIGENCIA V WHERE H.CodEmpresa = V.CodEmpresa AND H.CodGrupo = V.CodGrupo AND H.CodTabela = V.CodTabela AND H.CodEmpresa = ? AND H.CodGrupo = ? AND V.Ativa = 1 AND V.DataVigencia <= ?"
                    ' The union filter and its extra placeholder are added together, so the
                    ' argument list grows by one only in this branch.
                    If pParam = 1 Then
                        sql &= " AND H.CodSindicato = ?"
                        rs = CRL_Consulta(sql & " ORDER BY V.DataVigencia DESC", P_EmpTabSalar & "", pCodGrupo & "", Today, Trim(pCodSind & ""))
                    Else
                        rs = CRL_Consulta(sql & " ORDER BY V.DataVigencia DESC", P_EmpTabSalar & "", pCodGrupo & "", Today)
                    End If
                End If
                ' pDataVigencia is left untouched when no table is found; callers should test
                ' pCodTabela, not the date.
                pCodTabela = ""
                If Not rs.EOF Then
                    pCodTabela = Texto(rs.Fields("CodTabela").Value)
                    ' as text, the way the screens hold dates (they compare it with "")
                    pDataVigencia = Format(rs.Fields("DataVigencia").Value, "dd/MM/yyyy")
                End If
                Return True
            Catch ex As Exception
                ' pTipo 0 shows the text as "Erro n: message" instead of a catalogued message.
                oErr.CR_ExibeErros(Err.Number, ex.Message, 16, "CR_fGetTabSalVigente", 0)
                Return False
            End Try
        End Function

        ' True when the benefits of company pEmpBenef are linked to position pCodCargo.
        Public Function CR_f76GetBenefGeralVincCargo(ByVal pEmpBenef As String, ByVal pEmpCargo As String, ByVal pCodCargo As Object, ByVal pCodPessoa As Object) As Boolean
            ' True when at least one link row exists for the benefit company, position company and
            ' position.
            Return CInt(CRL_Valor("SELECT COUNT(*) FROM CES_BENEF_CARGO WHERE CodEmpBenef = ? AND CodEmpCargo = ? AND CodCargo = ?", pEmpBenef & "", pEmpCargo & "", Trim(pCodCargo & ""))) > 0
        End Function

        ' ---- salary history extras ----
        Public Function CR_f77HistSalGravaDataAltOriginal(ByVal pCodPessoa As Object, ByVal pDataAlteracao As Object, ByVal pCodMotivo As Object, ByVal pDataAltOriginal As Object) As Short
            Dim d As Date, o As Date
            ' Returns 1 only when the change date cannot be read; otherwise 0, whether or not a
            ' row matched.
            If Not oLib.CRL_fConverteData(pDataAlteracao, d) Then Return 1
            ' An empty or invalid original date is written as NULL, which clears any stored value.
            Dim orig As Object = If(oLib.CRL_fConverteData(pDataAltOriginal, o), CObj(o), CObj(DBNull.Value))
            CRL_Executa("UPDATE RGL_HISTORICO_SALARIAL SET DataAltOriginal = ? WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?", orig, CInt(Val(pCodPessoa & "")), d, Trim(pCodMotivo & ""))
            Return 0
        End Function

        Public Function CR_f77HistSalBuscaDataAltOriginal(ByVal pCodPessoa As Object, ByVal pDataAlteracao As Object, ByVal pCodMotivo As Object, ByRef pDataAltOriginal As Object) As Boolean
            Dim d As Date
            ' The output is "" whenever the function returns False.
            pDataAltOriginal = ""
            If Not oLib.CRL_fConverteData(pDataAlteracao, d) Then Return False
            Dim v As Object = CRL_Valor("SELECT DataAltOriginal FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?", CInt(Val(pCodPessoa & "")), d, Trim(pCodMotivo & ""))
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            pDataAltOriginal = Format(CDate(v), "dd/MM/yyyy")
            Return True
        End Function

        ' Document of a salary change (number, type, date, remarks), one row per change.
        Public Function CR_f77GravaHistSalarialDocumentos(ByVal pCodPessoa As Object, ByVal pDataAlteracao As Object, ByVal pCodMotivo As Object, ByVal pNroDoc As Object, ByVal pTipoDoc As Object, ByVal pDataDoc As Object, ByVal pObs As Object) As Boolean
            Dim d As Date, dd As Date
            If Not oLib.CRL_fConverteData(pDataAlteracao, d) Then Return False
            ' An empty or invalid document date is stored as NULL.
            Dim vDoc As Object = If(oLib.CRL_fConverteData(pDataDoc, dd), CObj(dd), CObj(DBNull.Value))
            ' Deleting before inserting keeps one document row per salary change, and a second
            ' save replaces the first.
            CRL_Executa("DELETE FROM RGL_HIST_SALARIAL_DOC WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?", CInt(Val(pCodPessoa & "")), d, Trim(pCodMotivo & ""))
            CRL_Executa("INSERT INTO RGL_HIST_SALARIAL_DOC (CodPessoa, DataAlteracao, CodMotivo, NroDocumento, TipoDocumento, DataDocumento, Observacao) VALUES (?, ?, ?, ?, ?, ?, ?)",
                        CInt(Val(pCodPessoa & "")), d, Trim(pCodMotivo & ""), pNroDoc & "", pTipoDoc & "", vDoc, pObs & "")
            Return True
        End Function

        Public Function CR_f77BuscaHistSalarialDocumentos(ByVal pCodPessoa As Object, ByVal pDataAlteracao As Object, ByVal pCodMotivo As Object, ByRef pNroDoc As Object, ByRef pTipoDoc As Object, ByRef pDataDoc As Object, ByRef pObs As Object, Optional ByRef pExtra As Object = Nothing) As Boolean
            Dim d As Date
            ' All outputs are reset first, so a failed look-up leaves them all as "".
            pNroDoc = "" : pTipoDoc = "" : pDataDoc = "" : pObs = ""
            If Not oLib.CRL_fConverteData(pDataAlteracao, d) Then Return False
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT NroDocumento, TipoDocumento, DataDocumento, Observacao FROM RGL_HIST_SALARIAL_DOC WHERE CodPessoa = ? AND DataAlteracao = ? AND CodMotivo = ?", CInt(Val(pCodPessoa & "")), d, Trim(pCodMotivo & ""))
            If rs.EOF Then Return False
            pNroDoc = Texto(rs.Fields("NroDocumento").Value)
            pTipoDoc = Texto(rs.Fields("TipoDocumento").Value)
            ' A NULL document date becomes "" rather than being formatted.
            pDataDoc = If(IsDBNull(rs.Fields("DataDocumento").Value), "", Format(rs.Fields("DataDocumento").Value, "dd/MM/yyyy"))
            pObs = Texto(rs.Fields("Observacao").Value)
            Return True
        End Function

        ' Flags an eSocial event (e.g. "S-2206") of the company as pending generation.
        Public Function CR_f77CtrGerEventoAlt(ByVal pEvento As String) As Boolean
            ' Delete then insert leaves a single pending row per company and event, stamped with
            ' the latest change time.
            CRL_Executa("DELETE FROM CR_EVENTO_PENDENTE WHERE CodEmpresa = ? AND Evento = ?", CR77LibLogin.HSIS.CodEmpresa & "", pEvento & "")
            CRL_Executa("INSERT INTO CR_EVENTO_PENDENTE (CodEmpresa, Evento, DataAlteracao) VALUES (?, ?, ?)", CR77LibLogin.HSIS.CodEmpresa & "", pEvento & "", Now)
            Return True
        End Function

        ' ---- vacancies (CES_QL_VAGA) ----
        Public Function CR_f77VagaQuadroVagasVerifVagaEspecifica(ByVal pCodEmpresa As String, ByVal pNroFilial As Object, ByVal pCodLotacao As Object, ByVal pTipoPessoa As Object, ByVal pCodCargo As Object, ByVal pNroVaga As Object) As Boolean
            ' Matches the exact vacancy only when it is enabled, whether or not it is occupied.
            Return CInt(CRL_Valor("SELECT COUNT(*) FROM CES_QL_VAGA WHERE CodEmpresa = ? AND NroFilial = ? AND CodEmpLotacao = ? AND CodLotacao = ? AND TipoPessoa = ? AND CodEmpCargo = ? AND CodCargo = ? AND NroVaga = ? AND Desabilitada = 0",
                pCodEmpresa & "", CInt(Val(pNroFilial & "")), P_EmpLotac & "", Trim(pCodLotacao & ""), Trim(pTipoPessoa & ""), P_EmpCargo & "", Trim(pCodCargo & ""), CInt(Val(pNroVaga & "")))) > 0
        End Function

        ' First free vacancy for the branch/lotação/type/position: pNroVaga (0 when none), pExiste 1/0.
        Public Function CR_f77VagaQuadroVagasVerifVaga(ByVal pCodEmpresa As String, ByVal pNroFilial As Object, ByVal pCodLotacao As Object, ByVal pTipoPessoa As Object, ByVal pCodCargo As Object, ByRef pNroVaga As Object, ByRef pExiste As Object) As Boolean
            ' MIN picks the lowest-numbered enabled, unoccupied vacancy. MIN over no rows is NULL,
            ' which is the not-found case.
            Dim v As Object = CRL_Valor("SELECT MIN(NroVaga) FROM CES_QL_VAGA WHERE CodEmpresa = ? AND NroFilial = ? AND CodEmpLotacao = ? AND CodLotacao = ? AND TipoPessoa = ? AND CodEmpCargo = ? AND CodCargo = ? AND Desabilitada = 0 AND Ocupada = 0",
                pCodEmpresa & "", CInt(Val(pNroFilial & "")), P_EmpLotac & "", Trim(pCodLotacao & ""), Trim(pTipoPessoa & ""), P_EmpCargo & "", Trim(pCodCargo & ""))
            If v Is Nothing OrElse IsDBNull(v) Then
                pNroVaga = 0 : pExiste = 0
                Return False
            End If
            ' pExiste always mirrors the Boolean result: 1 with True, 0 with False.
            pNroVaga = CInt(v) : pExiste = 1
            Return True
        End Function

        Public Function CR_f77VagaQuadroVagasMarcaOcupada(ByVal pCodEmpresa As String, ByVal pNroVaga As Object) As Boolean
            ' The row is keyed by company and vacancy number only. True when CRL_Executa reports a
            ' count above 0.
            Return CRL_Executa("UPDATE CES_QL_VAGA SET Ocupada = 1 WHERE CodEmpresa = ? AND NroVaga = ?", pCodEmpresa & "", CInt(Val(pNroVaga & ""))) > 0
        End Function

        Public Function CR_f77VagaQuadroVagasMarcaDesocupada(ByVal pCodEmpresa As String, ByVal pNroVaga As Object) As Boolean
            ' Releasing also clears the occupant and the occupation date, so
            ' CR_f77VagaQuadroVagasBuscaVagaOcupante no longer finds this vacancy for that person.
            Return CRL_Executa("UPDATE CES_QL_VAGA SET Ocupada = 0, CodPessoaOcupante = NULL, DataOcupacao = NULL WHERE CodEmpresa = ? AND NroVaga = ?", pCodEmpresa & "", CInt(Val(pNroVaga & ""))) > 0
        End Function

        Public Function CR_f77VagaQuadroVagasSetaOcupante(ByVal pCodEmpresa As String, ByVal pNroVaga As Object, ByVal pCodPessoa As Object, ByVal pData As Object, Optional ByVal pModo As Integer = 0) As Boolean
            Dim d As Date
            ' An unreadable date is stored as NULL, while the vacancy is still marked occupied and
            ' given the occupant.
            Dim vd As Object = If(oLib.CRL_fConverteData(pData, d), CObj(d), CObj(DBNull.Value))
            Return CRL_Executa("UPDATE CES_QL_VAGA SET Ocupada = 1, CodPessoaOcupante = ?, DataOcupacao = ? WHERE CodEmpresa = ? AND NroVaga = ?", CInt(Val(pCodPessoa & "")), vd, pCodEmpresa & "", CInt(Val(pNroVaga & ""))) > 0
        End Function

        ' Vacancy held by the person: pNroVaga (0 when none); returns 1 when found, 0 otherwise.
        Public Function CR_f77VagaQuadroVagasBuscaVagaOcupante(ByVal pCodEmpresa As String, ByVal pCodPessoa As Object, ByRef pNroVaga As Object, Optional ByVal pModo As Integer = 0) As Short
            ' Only vacancies flagged occupied count, so one released by
            ' CR_f77VagaQuadroVagasMarcaDesocupada no longer matches the person.
            Dim v As Object = CRL_Valor("SELECT NroVaga FROM CES_QL_VAGA WHERE CodEmpresa = ? AND CodPessoaOcupante = ? AND Ocupada = 1", pCodEmpresa & "", CInt(Val(pCodPessoa & "")))
            If v Is Nothing OrElse IsDBNull(v) Then
                pNroVaga = 0
                Return 0
            End If
            pNroVaga = CInt(v)
            Return 1
        End Function

        ' ---- transport vouchers ----
        ' Price in force today of line pCodLinha into CR_ValorPassagem; False when it has none.
        Public Function CR_fBuscaValorPassagem(ByVal pCodLinha As Object) As Boolean
            ' Reset first, so after a False result CR_ValorPassagem reads 0 instead of the
            ' previous line's price.
            CR_ValorPassagem = 0
            ' Newest-first ordering puts the most recent price dated up to now, time included, in
            ' the first row.
            Dim v As Object = CRL_Valor("SELECT lprValorPassagem FROM LINHA_PRECO WHERE lprCodLinha = ? AND lprDataPreco <= ? ORDER BY lprDataPreco DESC", Trim(pCodLinha & ""), Now)
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            CR_ValorPassagem = CDbl(v)
            Return True
        End Function

        ' Vouchers of line pCodLinha in stock at branch pNroFilial.
        Public Function CR_fGetEstqVlTrans(ByVal pCodEmpresa As String, ByVal pCodLinha As Object, ByVal pNroFilial As Object) As Double
            ' A line with no stock row at the branch gives 0.
            Dim v As Object = CRL_Valor("SELECT evlEstoque FROM ESTQ_VALE_TRANSP WHERE evlCodEmpresa = ? AND evlCodLinha = ? AND evlNroFilial = ?", pCodEmpresa & "", Trim(pCodLinha & ""), CInt(Val(pNroFilial & "")))
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            Return CDbl(v)
        End Function

        ' ---- lists ----
        ' Branches of the company into a combo: "nnnn - Nome", ItemData = number; pModo 1 starts with "TODAS".
        Public Sub CR_sCarregaFiliais(ByVal pCombo As Object, ByVal pModo As Integer)
            ' pCombo is late-bound, so any control exposing Clear, AddItem, ItemData and NewIndex
            ' works. This needs Option Strict Off.
            pCombo.Clear()
            If pModo = 1 Then
                pCombo.AddItem("TODAS")
                ' ItemData -1 marks "TODAS", so the caller can tell it from a real branch number.
                pCombo.ItemData(pCombo.NewIndex) = -1
            End If
            ' Only branches whose filHabilitado is NULL or 0 are listed, in number order.
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT filNroFilial, filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND (filHabilitado IS NULL OR filHabilitado = 0) ORDER BY filNroFilial", CR77LibLogin.HSIS.CodEmpresa & "")
            While Not rs.EOF
                ' The branch number is zero-padded to four places: branch 7 shows as "0007 -
                ' name", and its number is kept in ItemData.
                pCombo.AddItem(oLib.CR_fAjustaDireita(rs.Fields("filNroFilial").Value, 4, "0") & " - " & Texto(rs.Fields("filNomeFilial").Value))
                pCombo.ItemData(pCombo.NewIndex) = CInt(rs.Fields("filNroFilial").Value)
                rs.MoveNext()
            End While
        End Sub

        ' Person types ("code-name") into a combo; pModo 5 starts with "TODOS".
        Public Sub CR_sCarregaTpPess(ByVal pCombo As Object, ByVal pModo As Integer)
            pCombo.Clear()
            ' No ItemData is set here, so the caller reads the code back from the text before "-".
            If pModo = 5 Then pCombo.AddItem("TODOS")
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT tppCodTipoPessoa, tppDenominacao FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa")
            While Not rs.EOF
                pCombo.AddItem(Texto(rs.Fields("tppCodTipoPessoa").Value) & "-" & Texto(rs.Fields("tppDenominacao").Value))
                rs.MoveNext()
            End While
        End Sub

        Public Sub CR_sCarregaTpPessLstBox(ByVal pLista As Object, ByVal pModo As Integer)
            ' List boxes take the same loader, since both controls answer to Clear and AddItem.
            CR_sCarregaTpPess(pLista, pModo)
        End Sub

        ' Reasons of salary change ("cod - descrição") into a list.
        Public Sub CR_sCarregaTpAltSal(ByVal pLista As Object)
            pLista.Clear()
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT carItem, carDescricao FROM CR_CARACTERISTICA WHERE carCodigo = ? ORDER BY carItem", CR_CARAC_MTV_ALT_SALARIAL)
            While Not rs.EOF
                pLista.AddItem(Texto(rs.Fields("carItem").Value) & " - " & Texto(rs.Fields("carDescricao").Value))
                rs.MoveNext()
            End While
        End Sub

        ' Payroll sheets of the company ("cod - nome") into a list.
        Public Sub CR_sCarregaTpFol(ByVal pLista As Object)
            pLista.Clear()
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT tpfCodFolha, tpfDenominacao FROM TIPO_FOLHA WHERE tpfCodEmpresa = ? ORDER BY tpfCodFolha", P_EmpTpFolha & "")
            While Not rs.EOF
                ' type and secondary type as "tt-ss": the caller reads them back from columns 1-2 and 4-5
                pLista.AddItem(Left(Texto(rs.Fields("tpfCodFolha").Value), 2) & "-" & Mid(Texto(rs.Fields("tpfCodFolha").Value), 3) & " - " & Texto(rs.Fields("tpfDenominacao").Value))
                rs.MoveNext()
            End While
        End Sub

        ' ---- checks ----
        ' Runs pSQL (rows that depend on the record); when there are any, tells the user the
        ' record is used by pDescricao and returns True.
        Public Function CR_fNaoPodeExcluir(ByVal pSQL As String, ByVal pDescricao As String) As Boolean
            ' pSQL runs as given on the session connection, without parameters. The caller writes
            ' a query that returns rows only when something depends on the record.
            Dim rs As ADODB.Recordset = CR77LibLogin.HSIS.BDConexao.Execute(pSQL)
            If rs.EOF Then Return False
            ' Goes through CRL_Caixa, so a box placed there by tests also catches this message.
            ' The text is catalogued message 130 followed by the description in parentheses.
            oErr.CRL_Caixa(oErr.CRL_TextoMensagem(130) & vbNewLine & "(" & pDescricao & ")", MsgBoxStyle.Exclamation, "Exclusão")
            Return True
        End Function

        Public Function CR_f77ExisteColunaTabela(ByVal pTabela As String, ByVal pColuna As String) As Boolean
            ' Uses information_schema with DATABASE(), so it checks the current MySQL schema.
            ' Names are compared case-insensitively through UPPER.
            Return CInt(CRL_Valor("SELECT COUNT(*) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND UPPER(TABLE_NAME) = UPPER(?) AND UPPER(COLUMN_NAME) = UPPER(?)", pTabela & "", pColuna & "")) > 0
        End Function

        ' 0 when user pUsuario may work now (or a generation process is running), 1 outside the allowed hours.
        Public Function CR_f77VerificaRestrHorario(ByVal pUsuario As String, ByVal pProcAtivo As Integer) As Short
            ' A running generation process skips the check entirely.
            If pProcAtivo > 0 Then Return 0
            ' Weekday with its default first day numbers Sunday as 1 through Saturday as 7. A user
            ' with no rows for today is not restricted.
            Dim rs As ADODB.Recordset = CRL_Consulta("SELECT horaInicio, horaFim FROM CR_USUARIO_HORARIO WHERE usrCodigo = ? AND diaSemana = ?", pUsuario & "", CInt(Weekday(Now)))
            If rs.EOF Then Return 0
            ' Zero-padded 24-hour "HH:mm" text sorts like the time it shows. "12:30" falls within
            ' "08:00".."18:00" and returns 0, provided the stored hours use the same form.
            Dim agora As String = Format(Now, "HH:mm")
            While Not rs.EOF
                ' Any one matching interval allows work, so a day can hold several allowed
                ' periods.
                If agora >= Texto(rs.Fields("horaInicio").Value) AndAlso agora <= Texto(rs.Fields("horaFim").Value) Then Return 0
                rs.MoveNext()
            End While
            Return 1
        End Function

        ' Pending (open, situação 0) salary-change requests: pModo 1 counts them, 2 opens their list.
        Public Function CR_fVerifSolicAltSalarial(ByVal pCodEmpresa As String, ByVal pModo As Integer) As Integer
            ' The count is taken first, and pModo 2 still returns it.
            Dim n As Integer = CInt(CRL_Valor("SELECT COUNT(*) FROM SOLIC_ALTERACAO_SALARIO WHERE sasSituacao = 0"))
            ' Show is non-modal, so the list opens and the function returns at once without
            ' waiting for it to close.
            If pModo = 2 Then PelmeRa.My.Forms.f77CadSolicAltSalarial.Show()
            Return n
        End Function

    End Class

End Namespace
