''' <summary>Notice queued for e-mail about a person (EML_CONTROLE_AVISO); Situacao 0 pending.</summary>
Friend Class o77EmlControleAviso
	Inherits oDadosBase

	Public Property CodPessoa As Integer
	Public Property CodUsuario As String = ""
	Public Property TipoAviso As Short
	Public Property TextoMens As String = ""
	Public Property Situacao As Short

	Public WriteOnly Property BDConexao() As ADODB.Connection
		Set(ByVal Value As ADODB.Connection)
			BD = Value
		End Set
	End Property

	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			TipoBanco = Value
		End Set
	End Property

	''' <summary>pModo 1 queues the notice, stamped with the current date and time.</summary>
	Public Sub Salva(ByVal pModo As Short)
		If Not TemConexao("Salva") Then Exit Sub
		Try
			Exec("INSERT INTO EML_CONTROLE_AVISO (ecaCodPessoa, ecaCodUsuario, ecaTipoAviso, ecaTextoMens, ecaSituacao, ecaDataHora) VALUES (?, ?, ?, ?, ?, ?)",
				CodPessoa, CodUsuario, TipoAviso, TextoMens, Situacao, Now)
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub
End Class
