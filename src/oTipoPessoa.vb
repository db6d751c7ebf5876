''' <summary>Person types (TIPO_PESSOA).</summary>
Friend Class oTipoPessoa
	Inherits oDadosSet

	Public Property CodTipoPessoa As String = ""
	Public Property Denominacao As String = ""
	'1 pessoa física
	Public Property TipoFisJur As Short
	'1 when the type is registered as an employee
	Public Property PesFisCadastro As Short

	'True lists every type; False reads CodTipoPessoa
	Public WriteOnly Property SetTotal As Boolean
		Set(ByVal Value As Boolean)
			mTotalSet = Value
		End Set
	End Property

	Public Sub MontaSet()
		If mTotalSet Then
			AbreSet("SELECT * FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa")
		Else
			AbreSet("SELECT * FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", CodTipoPessoa)
		End If
	End Sub

	Protected Overrides Sub MoveDados()
		CodTipoPessoa = "" & Campo("tppCodTipoPessoa", "")
		Denominacao = Campo("tppDenominacao", "")
		TipoFisJur = Campo("tppTipoFisJur", 0)
		PesFisCadastro = Campo("tppPesFisCadastro", 0)
	End Sub
End Class
