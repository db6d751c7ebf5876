''' <summary>Positions (CES_CARGO) of a company, for the position list.</summary>
Friend Class o76CadCargos
	Inherits oDadosSet

	Public Property CodEmpresa As String = ""
	Public Property CodCargo As String = ""
	Public Property Denominacao As String = ""
	Public Property DenomEstrangeira As String = ""
	Public Property CodCBO As String = ""
	Public Property CodCBO2002 As String = ""
	Public Property MenorAprendiz As Short
	Public Property ElegivelFuncConf As Short
	'eSocial tab: 1 Cargo Público, 2 Carreira Pública (the Carreira lookup lists ESindCargoPublico = 2)
	Public Property ESindCargoPublico As Short
	Public Property NIntegraESocial As Short
	Public Property Carreira As String = ""
	Public Property NrLei As String = ""
	Public Property ESDtLei As Object = ""
	'the option picked, 1 for the first, 0 none
	Public Property SitCargo As Short
	Public Property ContagemEsp As Short
	Public Property DedicExcl As Short
	Public Property AcumCargo As Short
	Public Property CustomID As String = ""
	'Filter: 9 only enabled positions (Habilitado null or 0), other values all. After a read: 1 disabled.
	Public Property Habilitado As Short
	'1 orders the codes by numeric value
	Public Property CargoNumerico As Short
	'True lists every position of the company; False reads CodCargo
	Public Property TodosCargos As Boolean
	'0 by code, 1 by name
	Public WriteOnly Property OrdemSet As Short
		Set(ByVal Value As Short)
			mOrdem = Value
		End Set
	End Property
	Private mOrdem As Short

	Public Sub MontaSet()
		Dim Sql As String = "SELECT * FROM CES_CARGO WHERE CodEmpresa = ?"
		If Not (TodosCargos Or mTotalSet) Then
			AbreSet(Sql & " AND CodCargo = ?", CodEmpresa, CodCargo)
			Exit Sub
		End If
		If Habilitado = 9 Then Sql = Sql & " AND (Habilitado IS NULL OR Habilitado = 0)"
		If mOrdem = 1 Then
			Sql = Sql & " ORDER BY Denominacao"
		ElseIf CargoNumerico = 1 Then
			Sql = Sql & " ORDER BY CAST(CodCargo AS SIGNED)"
		Else
			Sql = Sql & " ORDER BY CodCargo"
		End If
		AbreSet(Sql, CodEmpresa)
	End Sub

	Protected Overrides Sub MoveDados()
		CodEmpresa = Campo("CodEmpresa", "")
		CodCargo = Campo("CodCargo", "")
		Denominacao = Campo("Denominacao", "")
		DenomEstrangeira = Campo("DenomEstrangeira", "")
		CodCBO = "" & Campo("CodCBO", "")
		CodCBO2002 = "" & Campo("CodCBO2002", "")
		MenorAprendiz = Campo("MenorAprendiz", 0)
		ElegivelFuncConf = Campo("ElegivelFuncConf", 0)
		Habilitado = Campo("Habilitado", 0)
		ESindCargoPublico = Campo("ESindCargoPublico", 0)
		NIntegraESocial = Campo("NIntegraESocial", 0)
		Carreira = Campo("Carreira", "")
		NrLei = Campo("NrLei", "")
		ESDtLei = Campo("ESDtLei", "")
		SitCargo = Campo("SitCargo", 0)
		ContagemEsp = Campo("ContagemEsp", 0)
		DedicExcl = Campo("DedicExcl", 0)
		AcumCargo = Campo("AcumCargo", 0)
	End Sub
End Class
