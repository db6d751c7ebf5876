''' <summary>Notes per person and line (COMPOSICAO_CEDULA_INDIV) from the voucher cost run; Cedula 0 holds the remainder.</summary>
Friend Class oCompCedIndiv
	Inherits oDadosBase

	Public Property CodEmpresa As String = ""
	Public Property CodPessoa As Integer
	Public Property CodLinha As String = ""
	Public Property Cedula As Double
	Public Property NroCedulas As Double

	''' <summary>Writes the number of notes of value Cedula for the person and line, replacing the earlier count.</summary>
	Public Sub Salva()
		If Not TemConexao("Salva") Then Exit Sub
		Try
			If Exec("SELECT cciCodPessoa FROM COMPOSICAO_CEDULA_INDIV WHERE cciCodEmpresa = ? AND cciCodPessoa = ? AND cciCodLinha = ? AND cciCedula = ?",
					CodEmpresa, CodPessoa, CodLinha, Cedula).EOF Then
				Exec("INSERT INTO COMPOSICAO_CEDULA_INDIV (cciCodEmpresa, cciCodPessoa, cciCodLinha, cciCedula, cciNroCedulas) VALUES (?, ?, ?, ?, ?)",
					CodEmpresa, CodPessoa, CodLinha, Cedula, NroCedulas)
			Else
				Exec("UPDATE COMPOSICAO_CEDULA_INDIV SET cciNroCedulas = ? WHERE cciCodEmpresa = ? AND cciCodPessoa = ? AND cciCodLinha = ? AND cciCedula = ?",
					NroCedulas, CodEmpresa, CodPessoa, CodLinha, Cedula)
			End If
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub

	''' <summary>Clears the company's notes before a new run.</summary>
	Public Sub Exclui()
		If Not TemConexao("Exclui") Then Exit Sub
		Try
			Exec("DELETE FROM COMPOSICAO_CEDULA_INDIV WHERE cciCodEmpresa = ?", CodEmpresa)
			mRetorno = 0
		Catch ex As Exception
			Erro("Exclui", ex)
		End Try
	End Sub
End Class
