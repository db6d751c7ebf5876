''' <summary>
''' Scheduled salary change of a person for a month (CES_SALARIO_ALTPROG, keyed by person,
''' competência AAAAMM and service: 0 vertical move, 1 horizontal move, 2 direct salary change,
''' 3 individual raise), and the monthly run that applies them to PESSOA_FIS_FUNC.
''' </summary>
Friend Class o76SalAltProgramada
	Inherits oDadosSet

	Public Property CodEmpresa As String = ""
	Public Property CodPessoa As Integer
	Public Property Competencia As Integer
	Public Property CodServico As Short
	Public Property CodCargoAtual As String = ""
	Public Property CodGrupoAtual As String = ""
	Public Property CodClasseAtual As String = ""
	Public Property CodTabelaAtual As String = ""
	Public Property VigTabelaAtual As Object = ""
	Public Property NroNivelAtual As Short
	Public Property SalarioAtual As Double
	Public Property CodCargoProposto As String = ""
	Public Property CodGrupoProposto As String = ""
	Public Property CodClasseProposta As String = ""
	Public Property CodTabelaProposta As String = ""
	Public Property VigTabelaProposta As Object = ""
	Public Property NroNivelProposto As Short
	''' <summary>
	''' Services 0, 1 and 2 write this value as it is; service 3 ignores it and derives the salary
	''' from PESSOA_FIS_FUNC instead.
	''' </summary>
	Public Property SalarioProposto As Double
	Public Property CodMotivo As String = ""
	'0 percentual, 1 valor fixo (serviço 3)
	Public Property FormaDoReajuste As Short
	Public Property PercOuValorReajuste As Double
	''' <summary>
	''' 0 pending, 1 done: ProcessaAlteracoes picks up only rows with 0, fAplica sets 1, and
	''' LimpaProgramacao deletes the rows with 1.
	''' </summary>
	Public Property Executado As Short

	Public Property BDConexao() As ADODB.Connection
		Get
			Return BD
		End Get
		Set(ByVal Value As ADODB.Connection)
			BD = Value
		End Set
	End Property

	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			TipoBanco = Value
		End Set
	End Property

	''' <summary>
	''' Its 22 names must stay in the same order as the placeholders and arguments of the INSERT in
	''' Salva, so a column added here needs both.
	''' </summary>
	Private Const COLUNAS As String = "CodEmpresa, CodPessoa, Competencia, CodServico, CodCargoAtual, CodGrupoAtual, CodClasseAtual, CodTabelaAtual," &
		" VigTabelaAtual, NroNivelAtual, SalarioAtual, CodCargoProposto, CodGrupoProposto, CodClasseProposta, CodTabelaProposta, VigTabelaProposta," &
		" NroNivelProposto, SalarioProposto, CodMotivo, FormaDoReajuste, PercOuValorReajuste, Executado"

	''' <summary>TotalSet on: every change of CodPessoa by month and service; off: the one of Competencia and CodServico.</summary>
	Public Sub MontaSet()
		If mTotalSet Then
			AbreSet("SELECT * FROM CES_SALARIO_ALTPROG WHERE CodPessoa = ? ORDER BY Competencia, CodServico", CodPessoa)
		Else
			AbreSet("SELECT * FROM CES_SALARIO_ALTPROG WHERE CodPessoa = ? AND Competencia = ? AND CodServico = ?", CodPessoa, Competencia, CodServico)
		End If
	End Sub

	Protected Overrides Sub MoveDados()
		CodEmpresa = Campo("CodEmpresa", "")
		CodPessoa = Campo("CodPessoa", 0)
		Competencia = Campo("Competencia", 0)
		CodServico = Campo("CodServico", 0)
		CodCargoAtual = Campo("CodCargoAtual", "")
		CodGrupoAtual = Campo("CodGrupoAtual", "")
		CodClasseAtual = Campo("CodClasseAtual", "")
		CodTabelaAtual = Campo("CodTabelaAtual", "")
		VigTabelaAtual = "" & Campo("VigTabelaAtual", "")
		NroNivelAtual = Campo("NroNivelAtual", 0)
		SalarioAtual = Campo("SalarioAtual", 0)
		CodCargoProposto = Campo("CodCargoProposto", "")
		CodGrupoProposto = Campo("CodGrupoProposto", "")
		CodClasseProposta = Campo("CodClasseProposta", "")
		CodTabelaProposta = Campo("CodTabelaProposta", "")
		VigTabelaProposta = "" & Campo("VigTabelaProposta", "")
		NroNivelProposto = Campo("NroNivelProposto", 0)
		SalarioProposto = Campo("SalarioProposto", 0)
		CodMotivo = Campo("CodMotivo", "")
		FormaDoReajuste = Campo("FormaDoReajuste", 0)
		PercOuValorReajuste = Campo("PercOuValorReajuste", 0)
		Executado = Campo("Executado", 0)
	End Sub

	''' <summary>Writes the change of CodPessoa, Competencia and CodServico, replacing one already scheduled.</summary>
	Public Sub Salva()
		If Not TemConexao("Salva") Then Exit Sub
		Try
			' The delete and the insert share one transaction, so a failed insert is rolled back
			' together with the delete and the change scheduled before stays.
			mCn.BeginTrans()
			' Replaces by key: saving the same person, month and service twice leaves one row with
			' the later values, Executado included.
			Exec("DELETE FROM CES_SALARIO_ALTPROG WHERE CodPessoa = ? AND Competencia = ? AND CodServico = ?", CodPessoa, Competencia, CodServico)
			Exec("INSERT INTO CES_SALARIO_ALTPROG (" & COLUNAS & ") VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
				CodEmpresa, CodPessoa, Competencia, CodServico, CodCargoAtual, CodGrupoAtual, CodClasseAtual, CodTabelaAtual,
				CES_fData(VigTabelaAtual), NroNivelAtual, SalarioAtual, CodCargoProposto, CodGrupoProposto, CodClasseProposta, CodTabelaProposta,
				CES_fData(VigTabelaProposta), NroNivelProposto, SalarioProposto, CodMotivo, FormaDoReajuste, PercOuValorReajuste, Executado)
			mCn.CommitTrans()
			mRetorno = 0
		Catch ex As Exception
			mCn.RollbackTrans()
			Erro("Salva", ex)
		End Try
	End Sub

	Public Sub Exclui()
		If Not TemConexao("Exclui") Then Exit Sub
		Try
			Exec("DELETE FROM CES_SALARIO_ALTPROG WHERE CodPessoa = ? AND Competencia = ? AND CodServico = ?", CodPessoa, Competencia, CodServico)
			mRetorno = 0
		Catch ex As Exception
			Erro("Exclui", ex)
		End Try
	End Sub

	''' <summary>Removes the changes of CodPessoa already carried out.</summary>
	Public Sub LimpaProgramacao()
		If Not TemConexao("LimpaProgramacao") Then Exit Sub
		Try
			Exec("DELETE FROM CES_SALARIO_ALTPROG WHERE CodPessoa = ? AND Executado = 1", CodPessoa)
			mRetorno = 0
		Catch ex As Exception
			Erro("LimpaProgramacao", ex)
		End Try
	End Sub

	''' <summary>
	''' Carries out the pending changes of CodEmpresa for Competencia on each person's position,
	''' level and salary (PESSOA_FIS_FUNC) and marks them done. Retorno 0 all done, 1 when some
	''' could not be carried out (they stay pending), 2 error.
	''' </summary>
	Public Sub ProcessaAlteracoes()
		If Not TemConexao("ProcessaAlteracoes") Then Exit Sub
		Dim iFalhas As Integer = 0
		Try
			' Within a person, services run in order 0 to 3, and fAplica re-reads pffValorSalario
			' for each row, so a service 2 setting 3000 followed by a service 3 of 10% leaves
			' 3300.00.
			Dim rs As ADODB.Recordset = Exec("SELECT * FROM CES_SALARIO_ALTPROG WHERE CodEmpresa = ? AND Competencia = ? AND Executado = 0 ORDER BY CodPessoa, CodServico",
				CodEmpresa, Competencia)
			mRs = rs
			Do While Not rs.EOF
				MoveDados()
				' A failed row does not stop the loop; it keeps Executado 0 and is picked up again
				' by the next run for the same month.
				If Not fAplica() Then iFalhas = iFalhas + 1
				rs.MoveNext()
			Loop
			' Example: 5 pending rows with 2 failures give 1, and no pending rows give 0.
			mRetorno = If(iFalhas = 0, 0, 1)
		Catch ex As Exception
			Erro("ProcessaAlteracoes", ex)
		End Try
	End Sub

	''' <summary>Applies the change just read to the person and marks it done; False when the person has no PESSOA_FIS_FUNC row or it fails.</summary>
	Private Function fAplica() As Boolean
		Dim bTrans As Boolean = False
		Try
			' This read happens before the transaction opens, so a person without a
			' PESSOA_FIS_FUNC row returns False with nothing to roll back.
			Dim rsP As ADODB.Recordset = Exec("SELECT pffValorSalario FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", CodPessoa)
			If rsP.EOF Then Return False
			' A NULL salary counts as 0, so a fixed raise of 200 under service 3 yields 200.
			Dim dSalario As Double = If(IsDBNull(rsP.Fields("pffValorSalario").Value), 0, CDbl(rsP.Fields("pffValorSalario").Value))
			mCn.BeginTrans()
			' Records that BeginTrans ran, so the handler rolls back only an open transaction and
			' not a failure at the read above.
			bTrans = True
			' A service outside 0 to 3 changes nothing on the person but is still marked done
			' below.
			Select Case CodServico
				Case 0
					Exec("UPDATE PESSOA_FIS_FUNC SET pffCodCargo = ?, pffCodClasse = ?, pffCodTabSalarial = ?, pffDtVigTabSal = ?, pffNivelSalarial = ?, pffValorSalario = ? WHERE pffCodPessoa = ?",
						CodCargoProposto, CodClasseProposta, CodGrupoProposto, CES_fData(VigTabelaProposta), NroNivelProposto, SalarioProposto, CodPessoa)
				Case 1
					Exec("UPDATE PESSOA_FIS_FUNC SET pffNivelSalarial = ?, pffValorSalario = ? WHERE pffCodPessoa = ?", NroNivelProposto, SalarioProposto, CodPessoa)
				Case 2
					Exec("UPDATE PESSOA_FIS_FUNC SET pffValorSalario = ? WHERE pffCodPessoa = ?", SalarioProposto, CodPessoa)
				Case 3
					If FormaDoReajuste = 0 Then
						' Percent: 2500 with 4 gives Round(2500 * 1.04, 2) = 2600.00; the fixed
						' branch adds the amount unrounded, 2500 + 150 = 2650.
						dSalario = Math.Round(dSalario * (1 + PercOuValorReajuste / 100), 2)
					Else
						dSalario = dSalario + PercOuValorReajuste
					End If
					Exec("UPDATE PESSOA_FIS_FUNC SET pffValorSalario = ? WHERE pffCodPessoa = ?", dSalario, CodPessoa)
			End Select
			' The mark is set inside the same transaction, so the person update and the mark
			' commit or roll back together and a row is never applied without being marked.
			Exec("UPDATE CES_SALARIO_ALTPROG SET Executado = 1 WHERE CodPessoa = ? AND Competencia = ? AND CodServico = ?", CodPessoa, Competencia, CodServico)
			mCn.CommitTrans()
			Return True
		Catch ex As Exception
			If bTrans Then mCn.RollbackTrans()
			' The exception is not passed to Erro; the False return, which ProcessaAlteracoes
			' counts into Retorno 1, is its only trace.
			Return False
		End Try
	End Function
End Class
