''' <summary>Unions (SINDICATO).</summary>
Friend Class oSindicato
	Inherits oDadosSet

	Public Property CodSindicato As String = ""
	Public Property NomeSindicato As String = ""
	'With TpAcesso 0: 1 lists only enabled unions (sinHabilitado null or 0), other values all
	Public Property Habilitado As Short
	'0 list, 1 the union in CodSindicato
	Public Property TpAcesso As Short

	Public Sub MontaSet()
		If TpAcesso = 1 Then
			AbreSet("SELECT * FROM SINDICATO WHERE sinCodSindicato = ?", CodSindicato)
		ElseIf Habilitado = 1 Then
			AbreSet("SELECT * FROM SINDICATO WHERE (sinHabilitado IS NULL OR sinHabilitado = 0) ORDER BY sinCodSindicato")
		Else
			AbreSet("SELECT * FROM SINDICATO ORDER BY sinCodSindicato")
		End If
	End Sub

	Protected Overrides Sub MoveDados()
		CodSindicato = "" & Campo("sinCodSindicato", "")
		NomeSindicato = Campo("sinNomeSindicato", "")
	End Sub
End Class
