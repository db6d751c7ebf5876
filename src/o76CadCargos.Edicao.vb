' Saving and deleting a position (CES_CARGO) for the toolbar of f76CargoCadastro.
Partial Friend Class o76CadCargos

	''' <summary>Whether CodEmpresa/CodCargo exists; Salva then inserts or updates.</summary>
	Public Function BuscaChave() As Boolean
		Return ChaveExiste("SELECT CodCargo FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", CodEmpresa, CodCargo)
	End Function

	''' <summary>pModo 1 inserts, 0 updates (after BuscaChave); Retorno 0 done.</summary>
	Public Sub Salva(ByVal pModo As Short)
		' ModoSalva decides the action: -1 stops here, 1 inserts, and any other value updates.
		Dim lModo As Short = ModoSalva(pModo)
		If lModo = -1 Then Exit Sub
		Try
			If lModo = 1 Then
				Exec("INSERT INTO CES_CARGO (CodEmpresa, CodCargo, Denominacao, DenomEstrangeira, CodCBO, CodCBO2002, MenorAprendiz, ElegivelFuncConf, Habilitado," &
					" NIntegraESocial, ESindCargoPublico, Carreira, NrLei, ESDtLei, SitCargo, ContagemEsp, DedicExcl, AcumCargo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
					CodEmpresa, CodCargo, Denominacao, DenomEstrangeira, CodCBO, CodCBO2002, MenorAprendiz, ElegivelFuncConf, Habilitado,
					NIntegraESocial, ESindCargoPublico, Carreira, NrLei, CES_fData(ESDtLei), SitCargo, ContagemEsp, DedicExcl, AcumCargo)
			Else
				' The placeholders are filled in order, so the SET values come first and
				' CodEmpresa and CodCargo last for the WHERE clause; ESDtLei goes through
				' CES_fData in both statements.
				Exec("UPDATE CES_CARGO SET Denominacao = ?, DenomEstrangeira = ?, CodCBO = ?, CodCBO2002 = ?, MenorAprendiz = ?, ElegivelFuncConf = ?, Habilitado = ?," &
					" NIntegraESocial = ?, ESindCargoPublico = ?, Carreira = ?, NrLei = ?, ESDtLei = ?, SitCargo = ?, ContagemEsp = ?, DedicExcl = ?, AcumCargo = ? WHERE CodEmpresa = ? AND CodCargo = ?",
					Denominacao, DenomEstrangeira, CodCBO, CodCBO2002, MenorAprendiz, ElegivelFuncConf, Habilitado,
					NIntegraESocial, ESindCargoPublico, Carreira, NrLei, CES_fData(ESDtLei), SitCargo, ContagemEsp, DedicExcl, AcumCargo, CodEmpresa, CodCargo)
			End If
			' Clearing mBuscou after a successful write keeps this save's key check from carrying
			' over to the next Salva.
			mBuscou = False
			' Retorno is set to 0 only when Exec did not throw; a failure goes to Erro instead.
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub

	Public Sub Exclui()
		' When there is no connection, the sub exits without running the delete or changing
		' Retorno.
		If Not TemConexao("Exclui") Then Exit Sub
		Try
			Exec("DELETE FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", CodEmpresa, CodCargo)
			mRetorno = 0
		Catch ex As Exception
			Erro("Exclui", ex)
		End Try
	End Sub
End Class
