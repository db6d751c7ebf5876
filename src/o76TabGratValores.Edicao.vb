' Saving and deleting a bonus value (GRATIF_VALOR) for the toolbar of f76TabGratificacaoValores.
Partial Friend Class o76TabGratValores

	''' <summary>Whether the bonus exists in the table on the date; Salva then inserts or updates.</summary>
	Public Function BuscaChave() As Boolean
		' Matches on all four key columns, the same ones that the UPDATE in Salva and the DELETE
		' in Exclui filter by.
		Return ChaveExiste("SELECT gvlCodGratificacao FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlDataVigencia = ? AND gvlCodGratificacao = ?",
			CodEmpresa, CodTabela, CES_fData(DataVigencia), CodGratificacao)
	End Function

	''' <summary>pModo 1 inserts, 0 updates (after BuscaChave); Retorno 0 done.</summary>
	Public Sub Salva(ByVal pModo As Short)
		' pModo goes to ModoSalva unchanged, and a result of -1 ends Salva without writing.
		Dim lModo As Short = ModoSalva(pModo)
		If lModo = -1 Then Exit Sub
		Try
			If lModo = 1 Then
				Exec("INSERT INTO GRATIF_VALOR (gvlCodEmpresa, gvlCodTabela, gvlDataVigencia, gvlCodGratificacao, gvlDenominacao, gvlValorGratificacao, gvlCodCBO, gvlIdFuncaoConfESocial) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
					CodEmpresa, CodTabela, CES_fData(DataVigencia), CodGratificacao, Denominacao, ValorGratificacao, CodCBO, IdFuncaoConfESocial)
			Else
				' The key columns stay in WHERE only, so an update never changes the bonus code,
				' its table or its date.
				Exec("UPDATE GRATIF_VALOR SET gvlDenominacao = ?, gvlValorGratificacao = ?, gvlCodCBO = ?, gvlIdFuncaoConfESocial = ? WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlDataVigencia = ? AND gvlCodGratificacao = ?",
					Denominacao, ValorGratificacao, CodCBO, IdFuncaoConfESocial, CodEmpresa, CodTabela, CES_fData(DataVigencia), CodGratificacao)
			End If
			' Cleared only after a successful write; when Exec throws, mBuscou keeps its value.
			mBuscou = False
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub

	Public Sub Exclui()
		If Not TemConexao("Exclui") Then Exit Sub
		Try
			' A key with no row deletes nothing and still reaches Retorno 0.
			Exec("DELETE FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlDataVigencia = ? AND gvlCodGratificacao = ?",
				CodEmpresa, CodTabela, CES_fData(DataVigencia), CodGratificacao)
			mRetorno = 0
		Catch ex As Exception
			Erro("Exclui", ex)
		End Try
	End Sub
End Class
