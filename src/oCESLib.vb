''' <summary>Checks of the module (Cargos e Salários) shared by its screens.</summary>
Friend Class oCESLib
	Inherits oDadosBase

	''' <summary>True when some person holds a bonus of table pCodTabela on date pData (of bonus pCodGratificacao when given).</summary>
	Public Function CES_fTabelaTemPessoa(ByVal pCodTabela As String, ByVal pData As Object, ByVal pCodGratificacao As String) As Boolean
		If Not TemConexao("CES_fTabelaTemPessoa") Then Return False
		Try
			If Trim(pCodGratificacao) = "" Then
				Return Not Exec("SELECT gpsCodPessoa FROM GRATIF_PESSOA WHERE gpsCodTabela = ? AND gpsDataVigencia = ?", pCodTabela, CES_fData(pData)).EOF
			End If
			Return Not Exec("SELECT gpsCodPessoa FROM GRATIF_PESSOA WHERE gpsCodTabela = ? AND gpsDataVigencia = ? AND gpsCodGratificacao = ?",
				pCodTabela, CES_fData(pData), pCodGratificacao).EOF
		Catch ex As Exception
			Erro("CES_fTabelaTemPessoa", ex)
			Return False
		End Try
	End Function
End Class
