''' <summary>Fixed number of transport-voucher days of a person (PESSOA_FIS_FUNC.pffDiasVlTransp).</summary>
Friend Class oVTNroDiasFixos
	Inherits oDadosSet

	Public Property CodPessoa As Integer
	Public Property DiasVlTransp As String = ""

	Public Sub MontaSet()
		AbreSet("SELECT pffCodPessoa, pffDiasVlTransp FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", CodPessoa)
	End Sub

	Protected Overrides Sub MoveDados()
		DiasVlTransp = "" & Campo("pffDiasVlTransp", "")
	End Sub

	''' <summary>Stores DiasVlTransp (empty clears it); Retorno 45 when the person has no row.</summary>
	Public Sub Salva()
		If Not TemConexao("Salva") Then Exit Sub
		Try
			If Exec("SELECT pffCodPessoa FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", CodPessoa).EOF Then
				mRetorno = 45
				Exit Sub
			End If
			Exec("UPDATE PESSOA_FIS_FUNC SET pffDiasVlTransp = ? WHERE pffCodPessoa = ?", If(Trim(DiasVlTransp) = "", DBNull.Value, CObj(Val(DiasVlTransp))), CodPessoa)
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub
End Class
