''' <summary>
''' Transport line (LINHA) of a benefit provider (PRESTADOR_BENEFICIO), with its active price
''' (LINHA_PRECO row with lprReserva '1'). Its fields are those of CRVTLib's VT_lin* values.
''' </summary>
Friend Class oVTLinha
	Inherits oDadosSet

	Public Property CodLinha As String = ""
	Public Property Denominacao As String = ""
	'1, 2 or 3 (as shown in the lines grid)
	Public Property TipoPassagem As String = ""
	'1 disabled
	Public Property Habilitado As Short
	Public Property CodPrestador As String = ""
	Public Property RazaoSocial As String = ""
	Public Property ValorPassagem As Double
	Public Property CodIndicEconomico As String = ""
	'0 every line of the company's providers, 1 the line in CodLinha
	Public Property TpAcesso As Short
	'1 when the newest price of the line is not the one marked active
	Public Property DefPrecoAtual As Short

	Private Const SQL_LINHA As String = "SELECT L.*, P.prsRazaoSocial," &
		" (SELECT MAX(A.lprValorPassagem) FROM LINHA_PRECO A WHERE A.lprCodLinha = L.linCodLinha AND A.lprReserva = '1') AS ValorAtivo," &
		" (SELECT CASE WHEN COUNT(*) = 0 THEN 0 WHEN MAX(CASE WHEN N.lprReserva = '1' THEN N.lprDataPreco END) = MAX(N.lprDataPreco) THEN 0 ELSE 1 END" &
		" FROM LINHA_PRECO N WHERE N.lprCodLinha = L.linCodLinha) AS DefPreco" &
		" FROM LINHA L LEFT JOIN PRESTADOR_BENEFICIO P ON P.prsCodPrestador = L.linCodPrestador"

	Public Sub MontaSet()
		If TpAcesso = 1 Then
			AbreSet(SQL_LINHA & " WHERE L.linCodLinha = ?", CodLinha)
		Else
			AbreSet(SQL_LINHA & " WHERE P.prsCodEmpresa = ? ORDER BY L.linCodLinha", CR77Lib.P_EmpPrest)
		End If
	End Sub

	''' <summary>Lines of the company's providers, only pCodLinha when given, only enabled providers when pSomenteAtivos.</summary>
	Public Sub MontaSetEspNew(ByVal pCodLinha As String, ByVal pSomenteAtivos As Boolean)
		Dim Sql As String = SQL_LINHA & " WHERE P.prsCodEmpresa = ?"
		Dim p As New List(Of Object) From {CR77Lib.P_EmpPrest}
		If Trim(pCodLinha) <> "" Then
			Sql = Sql & " AND L.linCodLinha = ?"
			p.Add(Trim(pCodLinha))
		End If
		If pSomenteAtivos Then Sql = Sql & " AND (P.prsHabilitado IS NULL OR P.prsHabilitado <> 1)"
		AbreSet(Sql & " ORDER BY L.linCodLinha", p.ToArray())
	End Sub

	Public Sub LeProximoEsp()
		LeProximo()
	End Sub

	Protected Overrides Sub MoveDados()
		CodLinha = Campo("linCodLinha", "")
		Denominacao = Campo("linDenominacao", "")
		TipoPassagem = "" & Campo("linTipoPassagem", "")
		Habilitado = Campo("linHabilitado", 0)
		CodPrestador = Campo("linCodPrestador", "")
		CodIndicEconomico = Campo("linCodIndicEconomico", "")
		RazaoSocial = Campo("prsRazaoSocial", "")
		ValorPassagem = Campo("ValorAtivo", 0)
		DefPrecoAtual = Campo("DefPreco", 0)
	End Sub

	''' <summary>pModo 1 adds the line (Retorno 15 when it exists), 2 updates it (45 when missing).</summary>
	Public Sub Salva(ByVal pModo As Short)
		If Not ChaveExiste("SELECT linCodLinha FROM LINHA WHERE linCodLinha = ?", CodLinha) And Not mBuscou Then Exit Sub
		Dim iModo As Short = ModoSalva(If(pModo = 1, 1, 0))
		If iModo = -1 Then Exit Sub
		Try
			If iModo = 1 Then
				Exec("INSERT INTO LINHA (linCodLinha, linDenominacao, linTipoPassagem, linHabilitado, linCodPrestador, linCodIndicEconomico) VALUES (?, ?, ?, ?, ?, ?)",
					CodLinha, Denominacao, Val(TipoPassagem), Habilitado, CodPrestador, CodIndicEconomico)
			Else
				Exec("UPDATE LINHA SET linDenominacao = ?, linTipoPassagem = ?, linHabilitado = ?, linCodPrestador = ?, linCodIndicEconomico = ? WHERE linCodLinha = ?",
					Denominacao, Val(TipoPassagem), Habilitado, CodPrestador, CodIndicEconomico, CodLinha)
			End If
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub

	''' <summary>Deletes the line and its prices.</summary>
	Public Sub Exclui()
		If Not TemConexao("Exclui") Then Exit Sub
		Dim bTrans As Boolean = False
		Try
			mCn.BeginTrans()
			bTrans = True
			Exec("DELETE FROM LINHA_PRECO WHERE lprCodLinha = ?", CodLinha)
			Exec("DELETE FROM LINHA WHERE linCodLinha = ?", CodLinha)
			mCn.CommitTrans()
			mRetorno = 0
		Catch ex As Exception
			If bTrans Then mCn.RollbackTrans()
			Erro("Exclui", ex)
		End Try
	End Sub
End Class
