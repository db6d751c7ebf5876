''' <summary>Department (lotação) history of a person (HIST_LOTACAO), one row per entry date.</summary>
Friend Class o76HistoricoLotacao
	Inherits oDadosBase

	Public Property CodEmpresa As String = ""
	Public Property CodPessoa As Integer
	Public Property CodLotacao As String = ""
	Public Property NroFilial As Short
	Public Property NroRegistro As Integer
	Public Property NroMatrExterno As Integer
	Public Property DataEntrada As Object = ""
	Public Property TipoDocumento As String = ""
	Public Property NroDocumento As String = ""
	Public Property DataDocumento As Object = ""
	Public Property ObservacaoDocumento As String = ""

	''' <summary>pModo 1 adds the entry (Retorno 15 when the person already has one on DataEntrada); other values update it.</summary>
	Public Sub Salva(ByVal pModo As Short)
		' And is not short-circuited, so the key lookup on person and entry date runs on every
		' call even when mBuscou is already set; Salva stops here only when that lookup returns
		' False and mBuscou is False as well.
		If Not ChaveExiste("SELECT hltCodPessoa FROM HIST_LOTACAO WHERE hltCodPessoa = ? AND hltDataEntrada = ?", CodPessoa, CES_fData(DataEntrada)) And Not mBuscou Then Exit Sub
		' Only pModo 1 reaches ModoSalva as 1; every other value, such as 2 or -1, is passed as 0
		' and takes the update branch.
		Dim iModo As Short = ModoSalva(If(pModo = 1, 1, 0))
		If iModo = -1 Then Exit Sub
		Try
			If iModo = 1 Then
				Exec("INSERT INTO HIST_LOTACAO (hltCodEmpresa, hltCodPessoa, hltCodLotacao, hltNroFilial, hltNroRegistro, hltNroMatrExterno, hltDataEntrada," &
					" hltTipoDocumento, hltNroDocumento, hltDataDocumento, hltObservacaoDocumento) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
					CodEmpresa, CodPessoa, CodLotacao, NroFilial, NroRegistro, NroMatrExterno, CES_fData(DataEntrada),
					TipoDocumento, NroDocumento, CES_fData(DataDocumento), ObservacaoDocumento)
			Else
				' The row is found by person and entry date, which stay out of SET, so an update
				' never moves an entry to another person or date; hltCodEmpresa is not in the key
				' and is overwritten.
				Exec("UPDATE HIST_LOTACAO SET hltCodEmpresa = ?, hltCodLotacao = ?, hltNroFilial = ?, hltNroRegistro = ?, hltNroMatrExterno = ?," &
					" hltTipoDocumento = ?, hltNroDocumento = ?, hltDataDocumento = ?, hltObservacaoDocumento = ? WHERE hltCodPessoa = ? AND hltDataEntrada = ?",
					CodEmpresa, CodLotacao, NroFilial, NroRegistro, NroMatrExterno, TipoDocumento, NroDocumento, CES_fData(DataDocumento), ObservacaoDocumento,
					CodPessoa, CES_fData(DataEntrada))
			End If
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub
End Class
