''' <summary>Values of the bonuses (GRATIF_VALOR) of a bonus table on an effective date.</summary>
Friend Class o76TabGratValores
	Inherits oDadosSet

	Public Property CodEmpresa As String = ""
	Public Property CodTabela As String = ""
	Public Property DataVigencia As Object = ""
	Public Property CodGratificacao As String = ""
	Public Property Denominacao As String = ""
	Public Property ValorGratificacao As Double
	Public Property CodCBO As String = ""
	'1 when the function is a trust position for eSocial
	Public Property IdFuncaoConfESocial As Short

	''' <summary>TotalSet on: every bonus of the table and date; off: the one in CodGratificacao.</summary>
	Public Sub MontaSet()
		Dim Sql As String = "SELECT * FROM GRATIF_VALOR WHERE gvlCodEmpresa = ? AND gvlCodTabela = ? AND gvlDataVigencia = ?"
		If mTotalSet Then
			AbreSet(Sql & " ORDER BY gvlCodGratificacao", CodEmpresa, CodTabela, CES_fData(DataVigencia))
		Else
			AbreSet(Sql & " AND gvlCodGratificacao = ?", CodEmpresa, CodTabela, CES_fData(DataVigencia), CodGratificacao)
		End If
	End Sub

	Protected Overrides Sub MoveDados()
		CodGratificacao = "" & Campo("gvlCodGratificacao", "")
		Denominacao = Campo("gvlDenominacao", "")
		ValorGratificacao = Campo("gvlValorGratificacao", 0)
		CodCBO = "" & Campo("gvlCodCBO", "")
		IdFuncaoConfESocial = Campo("gvlIdFuncaoConfESocial", 0)
	End Sub
End Class
