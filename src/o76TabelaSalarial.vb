''' <summary>
''' Salary table header (CES_TABSAL_HEADER) of a company and activity group, with its effective
''' dates (CES_TABSAL_VIGENCIA); its levels are in CES_TABSAL_NIVEL (o76TabSalNiveis).
''' </summary>
Friend Class o76TabelaSalarial
	Inherits oDadosSet

	Private mCodGrupo As String = ""
	Private mCodTabela As String = ""
	Private mModo As crEnumTBSModoMontaSet

	Public Property CodEmpresa As String = ""
	Public Property Denominacao As String = ""
	Public Property CodSindicato As String = ""
	'0 valor mensal, 1 valor hora
	Public Property BaseValor As Short
	'Kept as text; SQL gets it as a date parameter.
	Public Property DataVigencia As Object = ""
	'1 when the date read is the active one
	Public Property Ativa As Short
	'1 when tables are linked to unions (general parameter 4)
	Public Property TabVincSind As Short

	Public Property CodGrupo() As String
		Get
			Return mCodGrupo
		End Get
		Set(ByVal Value As String)
			mCodGrupo = UCase(Value)
		End Set
	End Property

	Public Property CodTabela() As String
		Get
			Return mCodTabela
		End Get
		Set(ByVal Value As String)
			mCodTabela = UCase(Value)
		End Set
	End Property

	Private ReadOnly Property TemData() As Boolean
		Get
			Return Not IsDBNull(CES_fData(DataVigencia))
		End Get
	End Property

	''' <summary>
	''' e0tbsSemDatas: the headers only. e1tbsComDatas: each header with each of its dates
	''' (newest first), only DataVigencia when it is given with TotalSet off. TotalSet on lists
	''' the whole group; off reads the table in CodTabela.
	''' </summary>
	Public Sub MontaSet(Optional ByVal pModo As crEnumTBSModoMontaSet = crEnumTBSModoMontaSet.e0tbsSemDatas)
		mModo = pModo
		Dim Sql As String
		Dim p As New List(Of Object) From {CodEmpresa, mCodGrupo}
		If pModo = crEnumTBSModoMontaSet.e1tbsComDatas Then
			Sql = "SELECT TH.*, TV.DataVigencia, TV.Ativa FROM CES_TABSAL_HEADER TH LEFT JOIN CES_TABSAL_VIGENCIA TV"
			Sql = Sql & " ON TH.CodEmpresa = TV.CodEmpresa AND TH.CodGrupo = TV.CodGrupo AND TH.CodTabela = TV.CodTabela"
		Else
			Sql = "SELECT TH.* FROM CES_TABSAL_HEADER TH"
		End If
		Sql = Sql & " WHERE TH.CodEmpresa = ? AND TH.CodGrupo = ?"
		If Not mTotalSet Then
			Sql = Sql & " AND TH.CodTabela = ?"
			p.Add(mCodTabela)
			If pModo = crEnumTBSModoMontaSet.e1tbsComDatas And TemData Then
				Sql = Sql & " AND TV.DataVigencia = ?"
				p.Add(CES_fData(DataVigencia))
			End If
		End If
		Sql = Sql & " ORDER BY TH.CodTabela ASC"
		If pModo = crEnumTBSModoMontaSet.e1tbsComDatas Then Sql = Sql & ", TV.DataVigencia DESC"
		AbreSet(Sql, p.ToArray())
	End Sub

	Public Overloads Sub LeProximo(ByVal pModo As crEnumTBSModoMontaSet)
		mModo = pModo
		LeProximo()
	End Sub

	Protected Overrides Sub MoveDados()
		CodEmpresa = Campo("CodEmpresa", "")
		mCodGrupo = Campo("CodGrupo", "")
		mCodTabela = Campo("CodTabela", "")
		Denominacao = Campo("Denominacao", "")
		CodSindicato = Campo("CodSindicato", "")
		BaseValor = Campo("BaseValor", 0)
		If mModo = crEnumTBSModoMontaSet.e1tbsComDatas Then
			DataVigencia = "" & Campo("DataVigencia", "")
			Ativa = Campo("Ativa", 0)
		End If
	End Sub

	Public Function BuscaChave() As Boolean
		Return ChaveExiste("SELECT CodTabela FROM CES_TABSAL_HEADER WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ?", CodEmpresa, mCodGrupo, mCodTabela)
	End Function

	''' <summary>pModo 1 inserts the header, any other value updates it (BuscaChave first).</summary>
	Public Sub Salva(ByVal pModo As Short)
		Dim iModo As Short = ModoSalva(pModo)
		If iModo = -1 Then Exit Sub
		Try
			If iModo = 1 Then
				Exec("INSERT INTO CES_TABSAL_HEADER (CodEmpresa, CodGrupo, CodTabela, Denominacao, CodSindicato, BaseValor) VALUES (?, ?, ?, ?, ?, ?)",
					CodEmpresa, mCodGrupo, mCodTabela, Denominacao, CodSindicato, BaseValor)
			Else
				Exec("UPDATE CES_TABSAL_HEADER SET Denominacao = ?, CodSindicato = ?, BaseValor = ? WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ?",
					Denominacao, CodSindicato, BaseValor, CodEmpresa, mCodGrupo, mCodTabela)
			End If
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub

	''' <summary>
	''' pModo 0 deletes the table (header, dates, levels); 1 deletes the date in DataVigencia and
	''' its levels, or every date and level when no date is given, keeping the header.
	''' </summary>
	Public Sub Exclui(Optional ByVal pModo As Short = 0)
		If Not TemConexao("Exclui") Then Exit Sub
		Dim sFiltro As String = " WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ?"
		Dim p As New List(Of Object) From {CodEmpresa, mCodGrupo, mCodTabela}
		If pModo = 1 And TemData Then
			sFiltro = sFiltro & " AND DataVigencia = ?"
			p.Add(CES_fData(DataVigencia))
		End If
		Try
			mCn.BeginTrans()
			Exec("DELETE FROM CES_TABSAL_NIVEL" & sFiltro, p.ToArray())
			Exec("DELETE FROM CES_TABSAL_VIGENCIA" & sFiltro, p.ToArray())
			If pModo = 0 Then Exec("DELETE FROM CES_TABSAL_HEADER" & sFiltro, p.ToArray())
			mCn.CommitTrans()
			mRetorno = 0
		Catch ex As Exception
			mCn.RollbackTrans()
			Erro("Exclui", ex)
		End Try
	End Sub

	''' <summary>Adds DataVigencia to the table, not active; a date already there gives message 452 and Retorno 2.</summary>
	Public Sub IncluiVigencia()
		If Not TemConexao("IncluiVigencia") Then Exit Sub
		Try
			If Not Exec("SELECT DataVigencia FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ? AND DataVigencia = ?",
					CodEmpresa, mCodGrupo, mCodTabela, CES_fData(DataVigencia)).EOF Then
				CR77Lib.oErr.CR_Msg(452, 64, "Método: IncluiVigencia")
				mRetorno = 2
				Exit Sub
			End If
			Exec("INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa, CodGrupo, CodTabela, DataVigencia, Ativa) VALUES (?, ?, ?, ?, 0)",
				CodEmpresa, mCodGrupo, mCodTabela, CES_fData(DataVigencia))
			mRetorno = 0
		Catch ex As Exception
			Erro("IncluiVigencia", ex)
		End Try
	End Sub

	''' <summary>
	''' Makes DataVigencia the active date. The dates it replaces are those of every table of the
	''' group, or, with tables linked to unions (TabVincSind 1), those of the group's tables of the
	''' same union. A date not registered gives message 45 and Retorno 2.
	''' </summary>
	Public Sub SetaVigencia()
		If Not TemConexao("SetaVigencia") Then Exit Sub
		Dim dVig As Object = CES_fData(DataVigencia)
		Dim bTrans As Boolean = False
		Try
			If Exec("SELECT DataVigencia FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ? AND DataVigencia = ?",
					CodEmpresa, mCodGrupo, mCodTabela, dVig).EOF Then
				CR77Lib.oErr.CR_Msg(45, 16, "Método: SetaVigencia")
				mRetorno = 2
				Exit Sub
			End If
			mCn.BeginTrans()
			bTrans = True
			If TabVincSind = 1 Then
				Exec("UPDATE CES_TABSAL_VIGENCIA SET Ativa = 0 WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela IN" &
					" (SELECT CodTabela FROM CES_TABSAL_HEADER WHERE CodEmpresa = ? AND CodGrupo = ? AND CodSindicato = ?)",
					CodEmpresa, mCodGrupo, CodEmpresa, mCodGrupo, CodSindicato)
			Else
				Exec("UPDATE CES_TABSAL_VIGENCIA SET Ativa = 0 WHERE CodEmpresa = ? AND CodGrupo = ?", CodEmpresa, mCodGrupo)
			End If
			Exec("UPDATE CES_TABSAL_VIGENCIA SET Ativa = 1 WHERE CodEmpresa = ? AND CodGrupo = ? AND CodTabela = ? AND DataVigencia = ?",
				CodEmpresa, mCodGrupo, mCodTabela, dVig)
			mCn.CommitTrans()
			mRetorno = 0
		Catch ex As Exception
			If bTrans Then mCn.RollbackTrans()
			Erro("SetaVigencia", ex)
		End Try
	End Sub

	''' <summary>
	''' Fills pLista with the levels of class pCodClasse on DataVigencia: entry 0 empty, then one
	''' "NN-valor" entry per level with the level number in ItemData. Retorno 1 when there are none.
	''' </summary>
	Public Sub CarregaNiveis(ByVal pLista As VBLibrary.VB6ComboBox, ByVal pCodClasse As String)
		If Not TemConexao("CarregaNiveis") Then Exit Sub
		Try
			Dim rs As ADODB.Recordset = Exec("SELECT NroNivel, ValorNivel FROM CES_TABSAL_NIVEL WHERE CodEmpresa = ? AND CodGrupo = ?" &
				" AND CodTabela = ? AND DataVigencia = ? AND CodClasse = ? ORDER BY NroNivel", CodEmpresa, mCodGrupo, mCodTabela, CES_fData(DataVigencia), pCodClasse)
			pLista.Clear()
			pLista.AddItem("", -1)
			pLista.ItemData(pLista.NewIndex) = 0
			mRetorno = 1
			Do While Not rs.EOF
				pLista.AddItem(Format(rs.Fields("NroNivel").Value, "00") & "-" & Format(rs.Fields("ValorNivel").Value, "0.00"), -1)
				pLista.ItemData(pLista.NewIndex) = rs.Fields("NroNivel").Value
				mRetorno = 0
				rs.MoveNext()
			Loop
		Catch ex As Exception
			Erro("CarregaNiveis", ex)
		End Try
	End Sub
End Class
