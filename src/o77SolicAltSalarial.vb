''' <summary>One salary change request (a SOLICITACAO_ALTERACAO_SALARIO row, read and written by o77CadSolicAltSalariais).</summary>
Friend Class o77SolicAltSalarial
	Public Property CodRequisitante As Integer
	Public Property CodRequisitado As Integer
	Public Property DataRequisicao As String = ""
	Public Property CodCargo As String = ""
	Public Property NroNivel As Short
	Public Property Salario As Double
	Public Property Observacao As String = ""
	Public Property DataAprovacao As String = ""
	Public Property CodAprovador As Integer
	Public Property DataProgramada As String = ""
	'hSituacao: 0 aberta, 1 aprovada, 2 não aprovada
	Public Property Situacao As Short
End Class
