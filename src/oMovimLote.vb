''' <summary>Header of a batch of payroll entries (MOVIMENTO_LOTE) posted from the voucher cost run.</summary>
Friend Class oMovimLote
	Inherits oDadosBase

	Public Property CodEmpresa As String = ""
	Public Property CodLote As String = ""
	Public Property DenomLote As String = ""
	Public Property DataCompetencia As Integer
	Public Property DtInicVigencia As Object = ""
	Public Property DtFimVigencia As Object = ""
	Public Property TipoFolha As Short
	Public Property TipoFolhaSecund As Short
	Public Property QtdeLancamento As Integer
	Public Property TotalLote As Double

	''' <summary>pModo 1 adds the batch (Retorno 15 when the code exists), other values update it (45 when missing).</summary>
	Public Sub Salva(ByVal pModo As Short)
		' And is not short-circuited, so the lookup of company and batch code runs on every call;
		' Salva stops here only when that lookup returns False while mBuscou is also False.
		If Not ChaveExiste("SELECT mltCodLote FROM MOVIMENTO_LOTE WHERE mltCodEmpresa = ? AND mltCodLote = ?", CodEmpresa, CodLote) And Not mBuscou Then Exit Sub
		' Only pModo 1 is passed as 1; any other value is passed as 0 and updates.
		Dim iModo As Short = ModoSalva(If(pModo = 1, 1, 0))
		If iModo = -1 Then Exit Sub
		Try
			If iModo = 1 Then
				' QtdeLancamento and TotalLote are stored as the caller set them; nothing here
				' counts the entries or sums their values.
				Exec("INSERT INTO MOVIMENTO_LOTE (mltCodEmpresa, mltCodLote, mltDenomLote, mltDataCompetencia, mltDtInicVigencia, mltDtFimVigencia, mltTipoFolha," &
					" mltTipoFolhaSecund, mltQtdeLancamento, mltTotalLote) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
					CodEmpresa, CodLote, DenomLote, DataCompetencia, CES_fData(DtInicVigencia), CES_fData(DtFimVigencia), TipoFolha, TipoFolhaSecund, QtdeLancamento, TotalLote)
			Else
				' Company and batch code stay in WHERE only, so an update never renames a batch or
				' moves it to another company.
				Exec("UPDATE MOVIMENTO_LOTE SET mltDenomLote = ?, mltDataCompetencia = ?, mltDtInicVigencia = ?, mltDtFimVigencia = ?, mltTipoFolha = ?," &
					" mltTipoFolhaSecund = ?, mltQtdeLancamento = ?, mltTotalLote = ? WHERE mltCodEmpresa = ? AND mltCodLote = ?",
					DenomLote, DataCompetencia, CES_fData(DtInicVigencia), CES_fData(DtFimVigencia), TipoFolha, TipoFolhaSecund, QtdeLancamento, TotalLote, CodEmpresa, CodLote)
			End If
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub
End Class
