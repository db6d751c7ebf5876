''' <summary>Transfer of a person's employee data (PESSOA_FIS_FUNC) from this module: the union.</summary>
Friend Class oTransfPFF
	Inherits oDadosBase

	Public Property CodPessoa As Integer
	Public Property CodSind As String = ""

	''' <summary>Moves the person to union CodSind; Retorno 45 when the person has no row.</summary>
	Public Sub SalvaSindicato()
		If Not TemConexao("SalvaSindicato") Then Exit Sub
		Try
			If Exec("SELECT pffCodPessoa FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", CodPessoa).EOF Then
				mRetorno = 45
				Exit Sub
			End If
			Exec("UPDATE PESSOA_FIS_FUNC SET pffCodSindicato = ? WHERE pffCodPessoa = ?", CodSind, CodPessoa)
			mRetorno = 0
		Catch ex As Exception
			Erro("SalvaSindicato", ex)
		End Try
	End Sub
End Class
