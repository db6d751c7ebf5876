' Builds a salary-movement summary for one competence month and prints it as a report. sImprime
' validates the YYYYMM entry and the three selection lists, derives the month's first and last day
' and the previous competence, and clears earlier summary rows through o76RsmSalar. It then runs
' five loaders in a fixed order: previous month, admissions, dismissals, promotions and other
' salary changes. Each loader counts, then reads, payroll headers from FICHAFINANC_HEADER joined
' to a second table, and writes one row per person through o76RsmSalar with a movement type 1 to
' 5. All loaders share the date, code-array and recordset fields that sImprime fills first, and
' the option controls decide which branch and lotação key each row is grouped under.
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VisualBasic6_Support

Partial Friend Class f76ResumoSalarial
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Main recordset reused by every loader: it first holds the count query, then the ordered
	''' detail rows, and is released at each loader's exit.
	''' </summary>
	Private dsettrb As ADODB.Recordset
	''' <summary>
	''' Secondary recordset for per-person lookups in fPromocaoMes and fAltSalarialMes; it is closed
	''' before each reuse and again at exit.
	''' </summary>
	Private dsetaux As ADODB.Recordset
	''' <summary>
	''' Full statement text, rebuilt for every query that is executed.
	''' </summary>
	Private Sql As String = ""
	''' <summary>
	''' Shared FROM/WHERE tail, so that a loader's count query and its detail query apply exactly
	''' the same filters.
	''' </summary>
	Private Sqln As String = ""
	''' <summary>
	''' Competence as the raw digits of the mask, e.g. "202403"; it is concatenated unquoted as the
	''' fihDataCompet value and is set by sImprime and mskCompet_LostFocus.
	''' </summary>
	Private lsDtCompet As String = ""
	Private llCompetencia As Integer
	''' <summary>
	''' Payroll codes chosen in LstFolhas, with quotes doubled; sImprime guarantees at least one
	''' element before any loader builds its IN list from it.
	''' </summary>
	Private vtCodFolha() As String

	''' <summary>
	''' dtInicio and dtFim are dd/mm/yyyy strings for the first and last day of the competence
	''' month, passed through CR_FormatData to form the BETWEEN bounds.
	''' </summary>
	Private dtInicio As Object
	Private dtFim As Object
	''' <summary>
	''' Previous competence as a yyyymm number, e.g. 202401 gives 202312; used by fSalMesAnterior
	''' and by the per-person lookups for the earlier salary.
	''' </summary>
	Private CompetAnt As Integer
	''' <summary>
	''' Person code written last in a loader loop; because rows come ordered by person and then by
	''' fihDataPagto DESC, only each person's first row, the latest payment, is recorded.
	''' </summary>
	Private CodPessoaAnt As Object
	''' <summary>
	''' dd, mm and aa are scratch values for sImprime; after it runs, mm and aa hold the previous
	''' month, not the competence month.
	''' </summary>
	Private dd As Short
	Private mm As Short
	Private aa As Short
	''' <summary>
	''' Monthly value of the current row: fihSalario times fihHorasFisicas when fihTipoSalario is
	''' "1", otherwise fihSalario alone; e.g. 25.00 × 220 gives 5500.00.
	''' </summary>
	Private ValorSalario As Double
	''' <summary>
	''' Progress step per row, 100 divided by the count; with 40 rows it is 2.5, so the tenth row
	''' reports 25.
	''' </summary>
	Private p As Object
	Private aux As Object
	''' <summary>
	''' Number of leading characters of fihCodLotacao kept as the grouping key; it is 17 unless
	''' lotação grouping with a subdivision is chosen.
	''' </summary>
	Private nroPoslot As Short
	Private IPrBar As Boolean
	''' <summary>
	''' Shared summary writer: each loader sets every amount and quantity field before BuscaChave
	''' and Salva, so no value from an earlier person or loader carries over.
	''' </summary>
	Private o76RsmSalar As New o76RsmSalar
	''' <summary>
	''' vtCodPromocao and vtCodAltSalar hold the motive codes taken from the text before the "-" of
	''' the selected list entries.
	''' </summary>
	Private vtCodPromocao() As Object
	Private vtCodAltSalar() As Object
	''' <summary>
	''' Code returned by the structure picker in PL1_Change; sImprime turns it into nroPoslot.
	''' </summary>
	Private SubDivisao As Short

	''' <summary>
	''' Report manager; Form_Load replaces this instance with a new one before configuring it.
	''' </summary>
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	''' <summary>
	''' Builds the form and wires its control arrays; index 0, 1 and 2 of opEstrLot map to
	''' opEstrLot_001, opEstrLot_002 and opEstrLot_000, in that order.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()

		InitializeComponents()

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		opTpRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRel_000, opTpRel_001})
		opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_001, opEstrLot_002, opEstrLot_000})
		opQbrLT = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opQbrLT_000, opQbrLT_001})
		MyBase.ObjectIsInitializing = False
	End Sub

	''' <summary>
	''' Writes a type 2 row for each person whose pfuDtInicioContrato falls inside the competence
	''' month and who has a header in that competence for a selected payroll. The salary becomes the
	''' admission value with quantity 1. The function returns 0 both after writing rows and when
	''' nothing matches, and -1 after an error.
	''' </summary>
	Private Function fAdmitidosMes() As Short
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Carrega os Admitidos no mês
		'Retorno   : 0 se OK e -1 se Ocorreu Erro
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_Erro
		Dim I As Short

		fAdmitidosMes = 0

		Sqln = " FROM FICHAFINANC_HEADER, PESSOA_FUNC"
		Sqln = Sqln & " Where"
		Sqln = Sqln & " FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FUNC.pfuCodPessoa"
		' With chkGeral unchecked, only the logged-in company is read; checked, every company is
		' included.
		If chkGeral.Value = 0 Then
			Sqln = Sqln & " AND FICHAFINANC_HEADER.fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		End If
		Sqln = Sqln & " AND FICHAFINANC_HEADER.fihDataCompet = " & lsDtCompet
		' Builds the payroll IN list: the first code opens "In ('x'", later codes append ",'y'",
		' and the close below ends it; e.g. codes 0101 and 0203 give In ('0101','0203').
		For I = 0 To UBound6(vtCodFolha, 1)
			If I = 0 Then
				Sqln = Sqln & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodFolha(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"
		' Headers without a lotação are left out, because the lotação feeds the grouping key of
		' every written row.
		Sqln = Sqln & " AND Not FICHAFINANC_HEADER.fihCodLotacao Is Null"
		Sqln = Sqln & " AND PESSOA_FUNC.pfuDtInicioContrato BETWEEN " & CR77Lib.oLib.CR_FormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & " AND " & CR77Lib.oLib.CR_FormatData(CStr(dtFim), CR77LibLogin.HSIS.BDClasse)

		' The count is only used to size the progress step and to skip the loop entirely when
		' nothing matches.
		Sql = "Select Count(fihCodPessoa) As Total" & Sqln
		dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		' A zero total skips all work, which also keeps p from being a division by zero.
		If dsettrb.Fields("Total").Value <> 0 Then
			p = 100 / dsettrb.Fields("Total").Value

			' ----ordenando por pessoa
			Sql = "Select fihCodEmpresa, fihNroFilial, fihCodLotacao, fihSalario, fihCodPessoa, fihHorasFisicas, fihTipoSalario, fihCodTime" & Sqln
			' This ordering is what makes the CodPessoaAnt break keep exactly one row, the latest
			' payment, per person.
			Sql = Sql & " ORDER BY fihCodPessoa ASC, fihDataPagto Desc"

			dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

			aux = 0
			' Starting at 0 makes the first row differ from the previous person code, so the first
			' person is always written.
			CodPessoaAnt = 0
			While dsettrb.EOF = False
				aux = aux + 1
				' The percentage reaches 100 on the last row, because aux × (100 / Total) equals
				' 100 when aux equals Total.
				IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Admissões no Mês *", CShort(aux * p))
				If CodPessoaAnt <> dsettrb.Fields("fihCodPessoa").Value Then
					' ----- resultado de pagametos
					If dsettrb.Fields("fihTipoSalario").Value = "1" Then
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihHorasFisicas").Value)
					Else
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value)
					End If
					With o76RsmSalar
						.CodEmpresa = CStr(dsettrb.Fields("fihCodEmpresa").Value)
						' Grouping choice: opEstrLot(0) puts everything under branch 0 and a
						' 17-zero lotação, opEstrLot(1) groups by branch, and opEstrLot(2) groups
						' by lotação or team.
						If opEstrLot(0).Value Then
							.NroFilial = 0
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(1).Value Then
							.NroFilial = dsettrb.Fields("fihNroFilial").Value
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(2).Value Then
							' Checking chkAgrupLotac merges all branches into branch 0, so the
							' same lotação from different branches lands on one key.
							If chkAgrupLotac.Value = 1 Then
								.NroFilial = 0
							Else
								.NroFilial = dsettrb.Fields("fihNroFilial").Value
							End If
							If chkSubDivisao.Value = 1 Then
								' Keeps only the first nroPoslot characters of the trimmed
								' lotação; with nroPoslot 4, the prefix "0102" is kept from a
								' longer code.
								.CodLotacao = Trim(Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot))
							Else
								If opQbrLT(0).Value Then
									.CodLotacao = dsettrb.Fields("fihCodLotacao").Value
								Else
									' Prefixing "" turns a Null team code into an empty string
									' instead of raising an error.
									.CodLotacao = "" & dsettrb.Fields("fihCodTime").Value
								End If
							End If
						End If
						' Type 2 marks admissions; the other four loaders use 1, 3, 4 and 5, and
						' all fields are reset here because the writer is shared.
						.TpAtl = 2
						.CodPessoa = dsettrb.Fields("fihCodPessoa").Value
						.VlrMesAnt = 0
						.VlrAdmissao = Format6(ValorSalario, "#,##0.00")
						.VlrDemissao = 0
						.VlrPromocao = 0
						.VlrAltSalar = 0
						.QtdMesAnt = 0
						.QtdAdmissao = 1
						.QtdDemissao = 0
						.QtdPromocao = 0
						.QtdAltSalar = 0
						' BuscaChave is called for each person after all key and value fields are
						' set, then Salva writes the row.
						.BuscaChave()
						.Salva()

					End With
					CodPessoaAnt = dsettrb.Fields("fihCodPessoa").Value
				End If
				dsettrb.MoveNext()
			End While
			fAdmitidosMes = 0
		End If
Trata_Saida:
		' Releasing the recordset here covers both the normal path and the path that resumes from
		' Trata_Erro.
		dsettrb = Nothing
		Exit Function
Trata_Erro:
		' The error is shown first; the function then forces -1 whatever CR_ExibeErros returns,
		' closes the progress window and restores the pointer so sImprime can simply exit.
		fAdmitidosMes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Admissões no Mês", 0)
		CR77Lib.oProgresso.CR_Termina()
		Screen6.MousePointer = 0
		fAdmitidosMes = -1
		Resume Trata_Saida

	End Function

	''' <summary>
	''' Records promotions: for each person with a salary-history entry dated in the month whose
	''' motive is in vtCodPromocao, it compares the current payroll value with the latest header of
	''' CompetAnt. The difference is written as VlrPromocao on a type 4 row with quantity 1; e.g.
	''' 5500.00 now against 5000.00 before gives 500.00.
	''' </summary>
	Private Function fPromocaoMes() As Short
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Carrega os Promovidos no mês
		'Retorno   : 0 se OK e -1 se Ocorreu Erro
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_Erro
		Dim I As Short
		Dim vlrAntigo As Double

		fPromocaoMes = 0

		Sqln = " FROM FICHAFINANC_HEADER, RGL_HISTORICO_SALARIAL"
		Sqln = Sqln & " Where"
		Sqln = Sqln & " FICHAFINANC_HEADER.fihCodPessoa = RGL_HISTORICO_SALARIAL.CodPessoa"
		If chkGeral.Value = 0 Then
			Sqln = Sqln & " AND FICHAFINANC_HEADER.fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		End If
		Sqln = Sqln & " AND FICHAFINANC_HEADER.fihDataCompet = " & lsDtCompet
		For I = 0 To UBound6(vtCodFolha, 1)
			If I = 0 Then
				Sqln = Sqln & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodFolha(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"
		Sqln = Sqln & " AND Not FICHAFINANC_HEADER.fihCodLotacao Is Null"
		Sqln = Sqln & " AND RGL_HISTORICO_SALARIAL.DataAlteracao BETWEEN " & CR77Lib.oLib.CR_FormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & " AND " & CR77Lib.oLib.CR_FormatData(CStr(dtFim), CR77LibLogin.HSIS.BDClasse)

		' Second IN list, filtering history entries by the selected promotion motives; it needs at
		' least one code, which sImprime enforces.
		For I = 0 To UBound6(vtCodPromocao, 1)
			If I = 0 Then
				Sqln = Sqln & " AND RGL_HISTORICO_SALARIAL.CodMotivo In ('" & vtCodPromocao(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodPromocao(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"

		Sql = "Select Count(fihCodPessoa) As Total" & Sqln
		dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		If dsettrb.Fields("Total").Value <> 0 Then
			p = 100 / dsettrb.Fields("Total").Value

			' ----ordenando por pessoa
			Sql = "Select fihCodEmpresa, fihNroFilial, fihCodLotacao, fihSalario, fihCodPessoa, fihTipoSalario, fihHorasFisicas, fihCodTime" & Sqln
			Sql = Sql & " ORDER BY fihCodPessoa ASC, fihDataPagto DESC"

			dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

			aux = 0
			' The salary and difference are cleared before the loop so that the first person does
			' not start from values left by earlier loaders.
			ValorSalario = 0
			vlrAntigo = 0
			CodPessoaAnt = 0
			While dsettrb.EOF = False
				aux = aux + 1
				IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Promoções no Mês *", CShort(aux * p))
				If CodPessoaAnt <> dsettrb.Fields("fihCodPessoa").Value Then
					' ----- resultado de pagametos
					If dsettrb.Fields("fihTipoSalario").Value = "1" Then
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihHorasFisicas").Value)
					Else
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value)
					End If

					' ----- busca promocao antiga
					Sql = "Select fihSalario, fihHorasFisicas, fihTipoSalario"
					' The lookup uses the previous competence and the same payroll codes, but no
					' company filter.
					Sql = Sql & " From FICHAFINANC_HEADER Where"
					Sql = Sql & " fihCodPessoa = " & dsettrb.Fields("fihCodPessoa").Value
					Sql = Sql & " AND fihDataCompet = " & CompetAnt
					For I = 0 To UBound6(vtCodFolha, 1)
						If I = 0 Then
							Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
						Else
							Sql = Sql & ",'" & vtCodFolha(I) & "'"
						End If
					Next
					Sql = Sql & ")"
					Sql = Sql & " ORDER BY fihDataPagto DESC"
					' Only the first row returned is read, which is the latest payment in CompetAnt.
					If Not dsetaux Is Nothing AndAlso dsetaux.State = ADODB.ObjectStateEnum.adStateOpen Then dsetaux.Close()
					dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

					' When the person has no header in CompetAnt, the difference is 0, but the
					' promotion still counts with quantity 1.
					If dsetaux.EOF = False Then
						If dsetaux.Fields("fihTipoSalario").Value = "1" Then
							' The earlier value uses that row's own salary type, so an hourly
							' earlier salary of 20.00 × 220 = 4400.00 against 5500.00 now gives
							' 1100.00.
							vlrAntigo = (ValorSalario - CR77Lib.oLib.CR_fFormataValor(dsetaux.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsetaux.Fields("fihHorasFisicas").Value))
						Else
							vlrAntigo = (ValorSalario - CR77Lib.oLib.CR_fFormataValor(dsetaux.Fields("fihSalario").Value))
						End If
					Else
						vlrAntigo = 0
					End If

					With o76RsmSalar
						.CodEmpresa = CStr(dsettrb.Fields("fihCodEmpresa").Value)
						If opEstrLot(0).Value Then
							.NroFilial = 0
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(1).Value Then
							.NroFilial = dsettrb.Fields("fihNroFilial").Value
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(2).Value Then
							If chkAgrupLotac.Value = 1 Then
								.NroFilial = 0
							Else
								.NroFilial = dsettrb.Fields("fihNroFilial").Value
							End If
							If chkSubDivisao.Value = 1 Then
								.CodLotacao = Trim(Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot))
							Else
								If opQbrLT(0).Value Then
									.CodLotacao = dsettrb.Fields("fihCodLotacao").Value
								Else
									.CodLotacao = "" & dsettrb.Fields("fihCodTime").Value
								End If
							End If
						End If
						.TpAtl = 4
						.CodPessoa = dsettrb.Fields("fihCodPessoa").Value
						.VlrMesAnt = 0
						.VlrAdmissao = 0
						.VlrDemissao = 0
						.VlrPromocao = Format6(vlrAntigo, "#,##0.00")
						.VlrAltSalar = 0
						.QtdMesAnt = 0
						.QtdAdmissao = 0
						.QtdDemissao = 0
						.QtdPromocao = 1
						.QtdAltSalar = 0
						.BuscaChave()
						.Salva()

					End With
					CodPessoaAnt = dsettrb.Fields("fihCodPessoa").Value
				End If
				dsettrb.MoveNext()
			End While
			fPromocaoMes = 0
		End If
Trata_Saida:
		' Cleanup closes dsetaux only if it is still open, because the normal path can reach here
		' with it open or never created.
		If Not dsettrb Is Nothing Then
			dsettrb = Nothing
		End If
		If Not dsetaux Is Nothing Then
			If dsetaux.State = ADODB.ObjectStateEnum.adStateOpen Then dsetaux.Close()
			dsetaux = Nothing
		End If
		Exit Function
Trata_Erro:
		fPromocaoMes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Promoções no Mês", 0)
		CR77Lib.oProgresso.CR_Termina()
		Screen6.MousePointer = 0
		fPromocaoMes = -1
		Resume Trata_Saida

	End Function

	''' <summary>
	''' Records salary changes whose motive is in vtCodAltSalar and that were dated in the month, as
	''' type 5 rows holding the difference from the CompetAnt value. A person who also has a
	''' promotion motive in the same month is skipped, so fPromocaoMes alone counts them. The
	''' earlier-value lookup and the difference follow fPromocaoMes.
	''' </summary>
	Private Function fAltSalarialMes() As Short
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Carrega as alterações salariais dos funcionários, de qualquer folha,mensalista ou
		'            Tarefa no mês
		'Retorno   : 0 se OK e -1 se Ocorreu Erro
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_Erro
		Dim I As Short
		Dim vlrAntigo As Double

		fAltSalarialMes = 0

		Sqln = " FROM FICHAFINANC_HEADER, RGL_HISTORICO_SALARIAL"
		Sqln = Sqln & " Where"
		Sqln = Sqln & " FICHAFINANC_HEADER.fihCodPessoa = RGL_HISTORICO_SALARIAL.CodPessoa"
		If chkGeral.Value = 0 Then
			Sqln = Sqln & " AND FICHAFINANC_HEADER.fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		End If
		Sqln = Sqln & " AND FICHAFINANC_HEADER.fihDataCompet = " & lsDtCompet
		For I = 0 To UBound6(vtCodFolha, 1)
			If I = 0 Then
				Sqln = Sqln & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodFolha(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"
		Sqln = Sqln & " AND Not FICHAFINANC_HEADER.fihCodLotacao Is Null"
		Sqln = Sqln & " AND RGL_HISTORICO_SALARIAL.DataAlteracao BETWEEN " & CR77Lib.oLib.CR_FormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & " AND " & CR77Lib.oLib.CR_FormatData(CStr(dtFim), CR77LibLogin.HSIS.BDClasse)

		For I = 0 To UBound6(vtCodAltSalar, 1)
			If I = 0 Then
				Sqln = Sqln & " AND RGL_HISTORICO_SALARIAL.CodMotivo In ('" & vtCodAltSalar(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodAltSalar(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"

		Sql = "Select Count(fihCodPessoa) As Total" & Sqln
		dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		If dsettrb.Fields("Total").Value <> 0 Then
			p = 100 / dsettrb.Fields("Total").Value

			' ----ordenando por pessoa
			Sql = "Select fihCodEmpresa, fihNroFilial, fihCodLotacao, fihSalario, fihCodPessoa, fihHorasFisicas, fihTipoSalario, fihCodTime" & Sqln
			Sql = Sql & " ORDER BY fihCodPessoa ASC, fihDataPagto DESC"

			dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

			aux = 0
			ValorSalario = 0
			vlrAntigo = 0
			CodPessoaAnt = 0
			While dsettrb.EOF = False
				aux = aux + 1
				IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Alterações Salariais no Mês *", CShort(aux * p))
				If CodPessoaAnt <> dsettrb.Fields("fihCodPessoa").Value Then
					' Per-person check for any promotion-motive history entry in the month; the IN
					' list reuses vtCodPromocao.
					Sql = "Select CodMotivo From RGL_HISTORICO_SALARIAL Where DataAlteracao BETWEEN " & CR77Lib.oLib.CR_FormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & " AND " & CR77Lib.oLib.CR_FormatData(CStr(dtFim), CR77LibLogin.HSIS.BDClasse)
					Sql = Sql & " AND CodPessoa = " & dsettrb.Fields("fihCodPessoa").Value
					For I = 0 To UBound6(vtCodPromocao, 1)
						If I = 0 Then
							Sql = Sql & " AND RGL_HISTORICO_SALARIAL.CodMotivo In ('" & vtCodPromocao(I) & "'"
						Else
							Sql = Sql & ",'" & vtCodPromocao(I) & "'"
						End If
					Next
					Sql = Sql & ")"
					If Not dsetaux Is Nothing AndAlso dsetaux.State = ADODB.ObjectStateEnum.adStateOpen Then dsetaux.Close()
					dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
					' Only people with no promotion entry are counted here; EOF means the check
					' found none.
					If dsetaux.EOF Then
						' ----- resultado de pagametos
						If dsettrb.Fields("fihTipoSalario").Value = "1" Then
							' ValorSalario is computed only after the promotion check, so it is
							' not computed for people who are skipped.
							ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihHorasFisicas").Value)
						Else
							ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value)
						End If

						' ----- busca alteração salarial antiga
						Sql = "Select fihSalario, fihHorasFisicas, fihTipoSalario"
						Sql = Sql & " From FICHAFINANC_HEADER Where"
						Sql = Sql & " fihCodPessoa = " & dsettrb.Fields("fihCodPessoa").Value
						Sql = Sql & " AND fihDataCompet = " & CompetAnt
						For I = 0 To UBound6(vtCodFolha, 1)
							If I = 0 Then
								Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
							Else
								Sql = Sql & ",'" & vtCodFolha(I) & "'"
							End If
						Next
						Sql = Sql & ")"
						Sql = Sql & " ORDER BY fihDataPagto DESC"
						If Not dsetaux Is Nothing AndAlso dsetaux.State = ADODB.ObjectStateEnum.adStateOpen Then dsetaux.Close()
						dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

						If dsetaux.EOF = False Then
							If dsetaux.Fields("fihTipoSalario").Value = "1" Then
								vlrAntigo = (ValorSalario - CR77Lib.oLib.CR_fFormataValor(dsetaux.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsetaux.Fields("fihHorasFisicas").Value))
							Else
								vlrAntigo = (ValorSalario - CR77Lib.oLib.CR_fFormataValor(dsetaux.Fields("fihSalario").Value))
							End If
						Else
							vlrAntigo = 0
						End If

						With o76RsmSalar
							.CodEmpresa = CStr(dsettrb.Fields("fihCodEmpresa").Value)
							If opEstrLot(0).Value Then
								.NroFilial = 0
								.CodLotacao = String6(17, "0")
							ElseIf opEstrLot(1).Value Then
								.NroFilial = dsettrb.Fields("fihNroFilial").Value
								.CodLotacao = String6(17, "0")
							ElseIf opEstrLot(2).Value Then
								If chkAgrupLotac.Value = 1 Then
									.NroFilial = 0
								Else
									.NroFilial = dsettrb.Fields("fihNroFilial").Value
								End If
								If chkSubDivisao.Value = 1 Then
									.CodLotacao = Trim(Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot))
								Else
									If opQbrLT(0).Value Then
										.CodLotacao = dsettrb.Fields("fihCodLotacao").Value
									Else
										.CodLotacao = "" & dsettrb.Fields("fihCodTime").Value
									End If
								End If
							End If
							.TpAtl = 5
							.CodPessoa = dsettrb.Fields("fihCodPessoa").Value
							.VlrMesAnt = 0
							.VlrAdmissao = 0
							.VlrDemissao = 0
							.VlrPromocao = 0
							.VlrAltSalar = Format6(vlrAntigo, "#,##0.00")
							.QtdMesAnt = 0
							.QtdAdmissao = 0
							.QtdDemissao = 0
							.QtdPromocao = 0
							.QtdAltSalar = 1
							.BuscaChave()
							.Salva()

						End With
						' Because this assignment sits inside the no-promotion branch, a person
						' with a promotion motive is re-checked on each of their rows, and each
						' check skips them again.
						CodPessoaAnt = dsettrb.Fields("fihCodPessoa").Value
					End If
				End If
				dsettrb.MoveNext()
			End While
			fAltSalarialMes = 0
		End If
Trata_Saida:
		If Not dsettrb Is Nothing Then
			dsettrb = Nothing
		End If
		If Not dsetaux Is Nothing Then
			If dsetaux.State = ADODB.ObjectStateEnum.adStateOpen Then dsetaux.Close()
			dsetaux = Nothing
		End If
		Exit Function
Trata_Erro:
		fAltSalarialMes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Alterações Salariais no Mês", 0)
		CR77Lib.oProgresso.CR_Termina()
		Screen6.MousePointer = 0
		fAltSalarialMes = -1
		Resume Trata_Saida

	End Function

	''' <summary>
	''' Writes a type 3 row for each person whose pffDtRescisao falls in the competence month, with
	''' the latest salary as VlrDemissao and quantity 1.
	''' </summary>
	Private Function fDemitidosMes() As Short
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Carrega os Demitidos no mês
		'Retorno   : 0 se OK e -1 se Ocorreu Erro
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_Erro
		Dim I As Short

		fDemitidosMes = 0

		Sqln = " FROM FICHAFINANC_HEADER, PESSOA_FIS_FUNC"
		Sqln = Sqln & " Where"
		Sqln = Sqln & " FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
		If chkGeral.Value = 0 Then
			Sqln = Sqln & " AND FICHAFINANC_HEADER.fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		End If
		Sqln = Sqln & " AND FICHAFINANC_HEADER.fihDataCompet = " & lsDtCompet
		For I = 0 To UBound6(vtCodFolha, 1)
			If I = 0 Then
				Sqln = Sqln & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodFolha(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"
		' Unlike the other loaders, only headers whose fihCaracFolha is 0 are read here.
		Sqln = Sqln & " AND FICHAFINANC_HEADER.fihCaracFolha = 0"
		Sqln = Sqln & " AND Not FICHAFINANC_HEADER.fihCodLotacao Is Null"
		Sqln = Sqln & " AND PESSOA_FIS_FUNC.pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & " AND " & CR77Lib.oLib.CR_FormatData(CStr(dtFim), CR77LibLogin.HSIS.BDClasse)

		Sql = "Select Count(fihCodPessoa) As Total" & Sqln
		dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		If dsettrb.Fields("Total").Value <> 0 Then
			p = 100 / dsettrb.Fields("Total").Value

			' ----ordenando por pessoa
			Sql = "Select fihCodEmpresa, fihNroFilial, fihCodLotacao, fihSalario, fihCodPessoa, fihTipoSalario, fihHorasFisicas, fihCodTime" & Sqln
			Sql = Sql & " ORDER BY fihCodPessoa ASC, fihDataPagto Desc"

			dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

			aux = 0
			CodPessoaAnt = 0
			While dsettrb.EOF = False
				aux = aux + 1
				IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Rescisões no Mês *", CShort(aux * p))
				If CodPessoaAnt <> dsettrb.Fields("fihCodPessoa").Value Then
					' ----- resultado de pagametos
					If dsettrb.Fields("fihTipoSalario").Value = "1" Then
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihHorasFisicas").Value)
					Else
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value)
					End If
					With o76RsmSalar
						.CodEmpresa = CStr(dsettrb.Fields("fihCodEmpresa").Value)
						If opEstrLot(0).Value Then
							.NroFilial = 0
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(1).Value Then
							.NroFilial = dsettrb.Fields("fihNroFilial").Value
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(2).Value Then
							If chkAgrupLotac.Value = 1 Then
								.NroFilial = 0
							Else
								.NroFilial = dsettrb.Fields("fihNroFilial").Value
							End If
							If chkSubDivisao.Value = 1 Then
								.CodLotacao = Trim(Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot))
							Else
								If opQbrLT(0).Value Then
									.CodLotacao = dsettrb.Fields("fihCodLotacao").Value
								Else
									.CodLotacao = "" & dsettrb.Fields("fihCodTime").Value
								End If
							End If
						End If
						.TpAtl = 3
						.CodPessoa = dsettrb.Fields("fihCodPessoa").Value
						.VlrMesAnt = 0
						.VlrAdmissao = 0
						.VlrDemissao = Format6(ValorSalario, "#,##0.00")
						.VlrPromocao = 0
						.VlrAltSalar = 0
						.QtdMesAnt = 0
						.QtdAdmissao = 0
						.QtdDemissao = 1
						.QtdPromocao = 0
						.QtdAltSalar = 0
						.BuscaChave()
						.Salva()

					End With
					CodPessoaAnt = dsettrb.Fields("fihCodPessoa").Value
				End If
				dsettrb.MoveNext()
			End While
			fDemitidosMes = 0
		End If
Trata_Saida:
		dsettrb = Nothing
		Exit Function
Trata_Erro:
		fDemitidosMes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Rescisões no Mês", 0)
		CR77Lib.oProgresso.CR_Termina()
		Screen6.MousePointer = 0
		fDemitidosMes = -1
		Resume Trata_Saida

	End Function

	''' <summary>
	''' Builds the baseline: one type 1 row per person paid in CompetAnt under the selected
	''' payrolls, holding that salary as VlrMesAnt with quantity 1. People dismissed before the
	''' current month starts are excluded, so the previous-month headcount only includes people
	''' still employed on the first day.
	''' </summary>
	Private Function fSalMesAnterior() As Short
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Carrega os funcionários do mês anterior
		'Retorno   : 0 se OK e -1 se Ocorreu Erro
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_Erro
		Dim I As Short

		fSalMesAnterior = 0


		Sqln = " FROM"
		Sqln = Sqln & " FICHAFINANC_HEADER, PESSOA_FIS_FUNC"
		Sqln = Sqln & " Where"
		Sqln = Sqln & " FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
		If chkGeral.Value = 0 Then
			Sqln = Sqln & " AND FICHAFINANC_HEADER.fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		End If
		' This loader reads the previous competence rather than lsDtCompet.
		Sqln = Sqln & " AND FICHAFINANC_HEADER.fihDataCompet = " & CompetAnt
		For I = 0 To UBound6(vtCodFolha, 1)
			If I = 0 Then
				Sqln = Sqln & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(I) & "'"
			Else
				Sqln = Sqln & ",'" & vtCodFolha(I) & "'"
			End If
		Next
		Sqln = Sqln & ")"
		Sqln = Sqln & " AND Not FICHAFINANC_HEADER.fihCodLotacao Is Null"
		' The parentheses keep the OR within the dismissal test; without them, a null dismissal
		' date would bypass every earlier AND condition.
		Sqln = Sqln & " AND (PESSOA_FIS_FUNC.pffDtRescisao Is Null OR"
		Sqln = Sqln & " PESSOA_FIS_FUNC.pffDtRescisao >= " & CR77Lib.oLib.CR_FormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & ")"

		Sql = "Select Count(fihCodPessoa) As Total" & Sqln
		dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		If dsettrb.Fields("Total").Value <> 0 Then
			p = 100 / dsettrb.Fields("Total").Value

			' ----ordenando por pessoa
			Sql = "Select fihCodEmpresa, fihNroFilial, fihCodLotacao, fihSalario, fihCodPessoa, fihHorasFisicas, fihTipoSalario, fihCodTime" & Sqln
			Sql = Sql & " ORDER BY fihCodPessoa ASC, fihDataPagto DESC"

			dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

			aux = 0
			CodPessoaAnt = 0
			While dsettrb.EOF = False
				aux = aux + 1
				IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Mês Anterior *", CShort(aux * p))
				If CodPessoaAnt <> dsettrb.Fields("fihCodPessoa").Value Then
					' ----- resultado de pagametos
					If dsettrb.Fields("fihTipoSalario").Value = "1" Then
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihHorasFisicas").Value)
					Else
						ValorSalario = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("fihSalario").Value)
					End If

					With o76RsmSalar
						.CodEmpresa = CStr(dsettrb.Fields("fihCodEmpresa").Value)
						If opEstrLot(0).Value Then
							.NroFilial = 0
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(1).Value Then
							.NroFilial = dsettrb.Fields("fihNroFilial").Value
							.CodLotacao = String6(17, "0")
						ElseIf opEstrLot(2).Value Then
							If chkAgrupLotac.Value = 1 Then
								.NroFilial = 0
							Else
								.NroFilial = dsettrb.Fields("fihNroFilial").Value
							End If
							If chkSubDivisao.Value = 1 Then
								.CodLotacao = Trim(Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot))
							Else
								If opQbrLT(0).Value Then
									.CodLotacao = dsettrb.Fields("fihCodLotacao").Value
								Else
									.CodLotacao = "" & dsettrb.Fields("fihCodTime").Value
								End If
							End If
						End If
						.TpAtl = 1
						.CodPessoa = dsettrb.Fields("fihCodPessoa").Value
						.VlrMesAnt = Format6(ValorSalario, "#,##0.00")
						.VlrAdmissao = 0
						.VlrDemissao = 0
						.VlrPromocao = 0
						.VlrAltSalar = 0
						.QtdMesAnt = 1
						.QtdAdmissao = 0
						.QtdDemissao = 0
						.QtdPromocao = 0
						.QtdAltSalar = 0
						.BuscaChave()
						.Salva()

					End With
					CodPessoaAnt = dsettrb.Fields("fihCodPessoa").Value
				End If
				dsettrb.MoveNext()
			End While
			fSalMesAnterior = 0
		End If
Trata_Saida:
		dsettrb = Nothing
		Exit Function
Trata_Erro:
		fSalMesAnterior = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Mês Anterior", 0)
		CR77Lib.oProgresso.CR_Termina()
		Screen6.MousePointer = 0
		fSalMesAnterior = -1
		Resume Trata_Saida
	End Function

	''' <summary>
	''' Validates the inputs, fills the code arrays, derives the dates, clears old summary rows,
	''' runs the five loaders and then prints the report. Any validation failure shows a message and
	''' returns before data is touched.
	''' </summary>
	Private Sub sImprime()
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Imprime o Relatório
		'Parametros: Nenhum
		'Retorno   : Nenhum
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_erro
		Dim Status As Short
		Dim J As Short
		Dim k As Short

		'----- filtro de datas -----------------------------------------
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
			llCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
			lsDtCompet = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		Else
			llCompetencia = 0
			lsDtCompet = ""
		End If
		If Trim(mskCompet.Text) = "" Then
			Status = CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If
		' The first four digits must be a year from 1900 to 9999.
		If Val(Microsoft.VisualBasic.Left(lsDtCompet, 4)) < 1900 Or Val(Microsoft.VisualBasic.Left(lsDtCompet, 4)) > 9999 Then
			Status = CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If
		' String comparison works because the month has exactly two digits: "00" is below "01" and
		' "13" is above "12", and both are rejected.
		If Microsoft.VisualBasic.Right(lsDtCompet, 2) < "01" Or Microsoft.VisualBasic.Right(lsDtCompet, 2) > "12" Then
			Status = CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If
		'-----  folhas selecionadas ----------------------------------------------------------------------
		ReDim vtCodFolha(0)
		' Status doubles as the count of selected entries and as the next array index.
		Status = 0
		For J = 0 To LstFolhas.ListCount - 1
			If LstFolhas.Selected(J) = True Then
				' Each selected entry grows the array by one while keeping earlier codes; index 0
				' from the ReDim above is overwritten by the first selection.
				ReDim Preserve vtCodFolha(Status)
				' The code joins characters 1–2 and 4–5 of the entry, so a text beginning "AB-CD"
				' yields "ABCD"; doubling quotes keeps the SQL literal closed.
				vtCodFolha(Status) = Replace(Mid(LstFolhas.List(J), 1, 2) & Mid(LstFolhas.List(J), 4, 2), "'", "''")
				Status = Status + 1
			End If
		Next J
		If Status = 0 Then
			MsgBox6("Selecione uma Folha de Pagamento!", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		'-----  Promoções selecionadas ----------------------------------------------------------------------
		ReDim vtCodPromocao(0)
		' The promotion and salary-change lists follow the same pattern, and each needs at least
		' one selection.
		Status = 0
		For J = 0 To lstPromocoes.ListCount - 1
			If lstPromocoes.Selected(J) = True Then
				ReDim Preserve vtCodPromocao(Status)
				' k is the position of the first "-", and the code is the text ending two
				' characters before it; e.g. "12 - X" has k = 4 and yields "12". An entry with no
				' dash gives a negative length, and the resulting error goes to Trata_erro.
				k = InStr(lstPromocoes.List(J), "-")
				vtCodPromocao(Status) = Replace(Mid(lstPromocoes.List(J), 1, k - 2), "'", "''")
				Status = Status + 1
			End If
		Next J
		If Status = 0 Then
			MsgBox6("Selecione um histórico referente à promoção!", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		'-----  Alterações salariais selecionadas ----------------------------------------------------------------------
		ReDim vtCodAltSalar(0)
		Status = 0
		For J = 0 To lstAltSalarial.ListCount - 1
			If lstAltSalarial.Selected(J) = True Then
				ReDim Preserve vtCodAltSalar(Status)
				k = InStr(lstAltSalarial.List(J), "-")
				vtCodAltSalar(Status) = Replace(Mid(lstAltSalarial.List(J), 1, k - 2), "'", "''")
				Status = Status + 1
			End If
		Next J
		If Status = 0 Then
			MsgBox6("Selecione um histórico referente à alteração salarial!", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		' A subdivision requires a structure picked through cmdPLst, because its code sets
		' nroPoslot.
		If chkSubDivisao.Value = 1 Then
			If txSubDvLot.Text = "" Then
				Status = CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
				cmdPLst.SetFocus()
				Exit Sub
			End If
		End If
		Screen6.MousePointer = 11
		' The year and month come from positions 1–4 and 5–6 of the digit string.
		aa = Val(Mid(lsDtCompet, 1, 4))
		mm = Val(Mid(lsDtCompet, 5, 2))

		' For 202402, dtInicio is "01/02/2024", and dtFim uses whatever day CR_fUltimoDiaMes
		' returns, e.g. "29/02/2024" if it returns 29.
		dtInicio = "01/" & Format6(mm, "0#") & "/" & aa
		dd = CR77Lib.oLib.CR_fUltimoDiaMes(mm, aa)
		dtFim = dd & "/" & Format6(mm, "0#") & "/" & aa

		' Steps back one month with a year wrap: 202401 gives mm 0, which becomes 12 with aa 2023,
		' so CompetAnt is 202312.
		mm = mm - 1
		If mm = 0 Then
			mm = 12
			aa = aa - 1
		End If
		CompetAnt = Val(aa & Format6(mm, "0#"))

		' Earlier summary rows are removed before loading, either for the current company or for
		' all companies, matching the scope the loaders will read.
		If chkGeral.Value = 0 Then
			o76RsmSalar.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			o76RsmSalar.Exclui()
		Else
			o76RsmSalar.ExcluiGeral()
		End If
		' The prefix length only applies to lotação grouping with a subdivision; otherwise the
		' full 17 characters are kept.
		If opEstrLot(2).Value And chkSubDivisao.Value = 1 Then
			nroPoslot = CR77Lib.oModObj.CR_fNroPosLot(SubDivisao)
		Else
			nroPoslot = 17
		End If
		' The progress window is opened once here and shared by all five loaders, each of which
		' sets its own caption.
		With CR77Lib.oProgresso
			.CR_iAtivaGlobal = False
			.CR_iPermiteInterromper = False
			.CR_iTituloJanela = "Resumo Salarial"
			.CR_iTituloProcesso = "Processando..."
			Status = .CR_SetProgresso("", 0)
		End With


		' The loaders run in this order and the chain stops at the first that returns -1; that
		' loader has already closed the progress window and reset the pointer.
		If fSalMesAnterior() = -1 Then
			Exit Sub
		ElseIf fAdmitidosMes() = -1 Then
			Exit Sub
		ElseIf fDemitidosMes() = -1 Then
			Exit Sub
		ElseIf fPromocaoMes() = -1 Then
			Exit Sub
		ElseIf fAltSalarialMes() = -1 Then
			Exit Sub
		End If


		CR77Lib.oProgresso.CR_Termina()

		' The report logs on with the registered connection's data source and credentials before
		' any formula is set.
		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		'----- escreve o filtro geral ---
		If chkGeral.Value = 0 Then
			' When not in general mode, the report only shows the logged-in company's rows,
			' mirroring the company filter used in the loaders.
			Report1.SelectionFormula = "{RESUMO_SALARIAL.crsCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		Else
			Report1.SelectionFormula = ""
		End If
		' Formulas 1 to 4 pass the competence text, grouping mode, branch merging and the
		' lotação/team choice to the report.
		Report1.SetFormula("Competencia='" & mskCompet.Text & "'", 1)
		If opEstrLot(0).Value Then
			Report1.SetFormula("Quebra = 0", 2)
			Report1.SetFormula("AgrupLotac = 0", 3)
		ElseIf opEstrLot(1).Value Then
			Report1.SetFormula("Quebra = 1", 2)
			Report1.SetFormula("AgrupLotac = 0", 3)
		ElseIf opEstrLot(2).Value Then
			Report1.SetFormula("Quebra = 2", 2)
			If chkAgrupLotac.Value = 1 Then
				Report1.SetFormula("AgrupLotac = 1", 3)
			Else
				Report1.SetFormula("AgrupLotac = 0", 3)
			End If
		End If
		If opQbrLT(0).Value Then
			Report1.SetFormula("I_PacRelTime= 0", 4)
		Else
			Report1.SetFormula("I_PacRelTime= 1", 4)
		End If

		' opTpRel selects between the two report file names built by CR_f76MontaNomeExterno.
		If opTpRel(0).Value Then
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcrssa", False, 0)
		Else
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcrssl", False, 0)
		End If
		' Action(1) returning False means the report failed; the manager's own error code and
		' message are shown.
		If Not Report1.Action(1) Then
			Status = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

Trata_Saida:
		' The pointer is restored on both the normal path and the error path.
		Screen6.MousePointer = 0

		Exit Sub

Trata_erro:
		' Runtime errors outside the loaders end here: the error is shown and the progress window
		' is closed.
		Status = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		CR77Lib.oProgresso.CR_Termina()
		Resume Trata_Saida

	End Sub

	''' <summary>
	''' Sets the picker to list ESTRUTURA_LOTACAO by sequence number and name and opens it; the
	''' hourglass set here is cleared in PL1_Change or PL1_TrapError.
	''' </summary>
	Private Sub cmdPlst_Click() Handles cmdPLst.Click
		'-------------------------------------------------------------------------------------------------
		'Finalidade: no click do botao de listagem ativa o picklist de estrutura
		'Parametros:
		'Retorno   :
		'-------------------------------------------------------------------------------------------------
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
		PL1.Tipo = 0
		PL1.Titulo = "Estrutura Lotação"
		PL1.Campo1 = "eslLotacaoNroSeql"
		PL1.Campo2 = "eslLotacaoDenominacao"
		PL1.Sql = "ESTRUTURA_LOTACAO"
		PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
		PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
		PL1.Ativa()
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Botao ACAO GLOBAL
		'Parametros: Nenhum
		'Retorno   : Nemhum
		'-------------------------------------------------------------------------------------------------
		On Error GoTo Trata_erro
		' Toolbar buttons are dispatched by key: "SAI" closes the form and "IMPRIME" runs the
		' whole summary.
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select

		Exit Sub

Trata_erro:
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub

	''' <summary>
	''' Prepares the form: it gives the summary writer the session connection, fills the payroll and
	''' motive lists, defaults to the first grouping option, and shows the lotação/team frame only
	''' when I_PacRelTime is not 0 and module option 6/13 reads "1" or "2". It also increments
	''' I_ProcGeracaoAtivo, which Form_Unload decrements.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Carrega o Formulario
		'Parametros:
		'Retorno   :
		'-------------------------------------------------------------------------------------------------
		Dim sReturn As String
		Dim opc As Short
		CR77Lib.setaHelpContextID((Me))
		Me.Icon = CR77LibView.FMDI.Icon
		Me.Top = 100
		Me.Left = 3600
		'Inicializa ToolBar de acordo com a opção TBar
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")

		With o76RsmSalar
			.BDConexao = CR77LibLogin.HSIS.BDConexao
			.BDClasse = CR77LibLogin.HSIS.BDClasse
		End With
		' The same motive loader fills both the promotion list and the salary-change list, so the
		' user tells the two kinds apart by what they select in each.
		CR77Lib.oModObj.CR_sCarregaTpFol(LstFolhas)
		CR77Lib.oModObj.CR_sCarregaTpAltSal(lstPromocoes)
		CR77Lib.oModObj.CR_sCarregaTpAltSal(lstAltSalarial)
		opEstrLot(0).Value = True
		cmdPLst.Enabled = False

		Call CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, sReturn)
		If Trim(sReturn) = "1" Then
			opc = 1
		ElseIf Trim(sReturn) = "2" Then
			opc = 2
		Else
			opc = 0
		End If
		' Any option value other than "1" or "2" counts as 0 and hides the lotação/team choice.
		If CR77Lib.I_PacRelTime = 0 Or opc = 0 Then
			frQbrLT.Visible = False
		Else
			frQbrLT.Visible = True
		End If
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Resumo Salarial")

		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

	End Sub

	''' <summary>
	''' Decrements the counter that Form_Load incremented, keeping I_ProcGeracaoAtivo balanced while
	''' this form is open.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		'-------------------------------------------------------------------------------------------------
		'Finalidade: Desativa o Formulario
		'-------------------------------------------------------------------------------------------------
		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1

	End Sub

	Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
		' The mask is applied on focus, so the text holds four digits, a slash and two digits.
		mskCompet.Mask = "####\/##"
	End Sub

	Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
		' Stores the same competence values that sImprime reads again before validating.
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
			llCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
			lsDtCompet = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		Else
			llCompetencia = 0
			lsDtCompet = ""
		End If

	End Sub


	Private Sub opEstrLot_Click(ByRef Index As Short)
		' Any option other than index 2, or index 2 while the team breakdown is chosen, clears and
		' disables the subdivision controls; only lotação grouping keeps the structure picker
		' available.
		If Index <> 2 Or opQbrLT(1).Value Then
			cmdPLst.Enabled = False
			txSubDvLot.Text = ""
			chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbUnchecked
			chkAgrupLotac.Value = VBRUN.CheckBoxConstants.vbUnchecked
			chkSubDivisao.Enabled = False
			chkAgrupLotac.Enabled = False
		Else
			cmdPLst.Enabled = True
			cmdPLst.SetFocus()
			chkSubDivisao.Enabled = True
			chkAgrupLotac.Enabled = True
		End If
	End Sub

	''' <summary>
	''' A cancelled pick clears the structure name; a confirmed pick stores its code in SubDivisao
	''' and its name in txSubDvLot.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		'-------------------------------------------------------------------------------------------------
		'Finalidade: passa os dados do pick para as variaveis da tela CODIGO e NOME
		'Parametros:
		'Retorno   :
		'-------------------------------------------------------------------------------------------------
		'Verifica status do Objeto
		If Status = False Then
			'Cancela o que o usuario fez - usuario clicou em cancela
			txSubDvLot.Text = ""
		Else
			'Atribui os dados selecionados nas colunas do arquivo
			SubDivisao = PL1.Retorno1
			txSubDvLot.Text = PL1.Retorno2
			' Picking a structure also selects opEstrLot(2), since only that grouping uses a
			' subdivision.
			opEstrLot(2).Value = True
		End If

		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

	End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		'-------------------------------------------------------------------------------------------------
		'Finalidade: trata os erros ocorridos durante o preenchimento do picklist
		'Parametros:
		'Retorno   :
		'-------------------------------------------------------------------------------------------------

		Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		' Errors from the picker are reported, and the hourglass from cmdPlst_Click is cleared.
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' Switching to lotação relabels the third grouping option and re-enables the subdivision
	''' controls when that option is selected.
	''' </summary>
	Private Sub opQbrLT_000_Click() Handles opQbrLT_000.Click
		'-------------------------------------------------------------------------------------------------
		'Finalidade: tratamento opcao x lotação
		'Parametros:
		'Retorno   :
		'-------------------------------------------------------------------------------------------------
		opEstrLot_002.Text = "Lotação"
		If opEstrLot(2).Value = True Then
			cmdPLst.Enabled = True
			cmdPLst.SetFocus()
			chkSubDivisao.Enabled = True
			chkAgrupLotac.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Switching to team relabels the option and clears any subdivision, because the loaders group
	''' by fihCodTime in this case and the prefix cut applies only to fihCodLotacao.
	''' </summary>
	Private Sub opQbrLT_001_Click() Handles opQbrLT_001.Click
		'-------------------------------------------------------------------------------------------------
		'Finalidade: tratamento opcao x lotação
		'Parametros:
		'Retorno   :
		'-------------------------------------------------------------------------------------------------
		opEstrLot_002.Text = "Time"
		If opEstrLot(2).Value = True Then
			cmdPLst.Enabled = False
			txSubDvLot.Text = ""
			chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbUnchecked
			chkAgrupLotac.Value = VBRUN.CheckBoxConstants.vbUnchecked
			chkSubDivisao.Enabled = False
			chkAgrupLotac.Enabled = False
		End If
	End Sub
End Class
