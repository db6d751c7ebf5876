''' <summary>Payroll calculation parameters of a company per competência (PARAMETRO_CALCULO): the payrolls of the month and their periods.</summary>
Friend Class oParamCalculo
	Inherits oDadosSet

	Public Property CodEmpresa As String = ""
	Public Property CodFolha As Short
	Public Property CaracFolha As Short
	'AAAAMM
	Public Property DataCompetencia As Integer
	Public Property DtInicVigencia As Object = ""
	Public Property DtFimVigencia As Object = ""
	'0 every payroll; other values only the payrolls with this validation mark
	Public Property ValidFolha As Short
	Public Property Reserva As String = ""

	''' <summary>The payrolls of CodEmpresa in DataCompetencia, by payroll code.</summary>
	Public Sub MontaSet()
		If ValidFolha = 0 Then
			AbreSet("SELECT * FROM PARAMETRO_CALCULO WHERE pclCodEmpresa = ? AND pclDataCompetencia = ? ORDER BY pclCodFolha", CodEmpresa, DataCompetencia)
		Else
			AbreSet("SELECT * FROM PARAMETRO_CALCULO WHERE pclCodEmpresa = ? AND pclDataCompetencia = ? AND pclValidFolha = ? ORDER BY pclCodFolha", CodEmpresa, DataCompetencia, ValidFolha)
		End If
	End Sub

	Protected Overrides Sub MoveDados()
		CodEmpresa = Campo("pclCodEmpresa", "")
		CodFolha = Campo("pclCodFolha", 0)
		CaracFolha = Campo("pclCaracFolha", 0)
		DataCompetencia = Campo("pclDataCompetencia", 0)
		DtInicVigencia = Campo("pclDtInicVigencia", "")
		DtFimVigencia = Campo("pclDtFimVigencia", "")
		ValidFolha = Campo("pclValidFolha", 0)
		Reserva = Campo("pclReserva", "")
	End Sub
End Class
