''' <summary>Face values of vouchers per economic index (COMPOSICAO_CEDULA), for splitting amounts into notes.</summary>
Friend Class oCompCed
	Inherits oDadosSet

	Public Property CodIndicEconomico As String = ""
	Public Property ValorFacial As Double
	'Classification of the face values read by MontaSetTot
	Public Property TpClassif As Short

	''' <summary>Every face value of classification TpClassif, highest first within each index.</summary>
	Public Sub MontaSetTot()
		AbreSet("SELECT * FROM COMPOSICAO_CEDULA WHERE ccdTpClassif = ? ORDER BY ccdCodIndicEconomico, ccdValorFacial DESC", TpClassif)
	End Sub

	Protected Overrides Sub MoveDados()
		CodIndicEconomico = "" & Campo("ccdCodIndicEconomico", "")
		ValorFacial = Campo("ccdValorFacial", 0)
	End Sub
End Class
