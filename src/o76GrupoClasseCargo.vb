''' <summary>
''' Link of a position (cargo) to a class of an activity group (CES_CLASSE_CARGO), read with the
''' class points (CES_CLASSE) and the position name (CES_CARGO).
''' </summary>
Friend Class o76GrupoClasseCargo
	Inherits oDadosSet

	Private mCodGrupo As String = ""
	Private mCodClasse As String = ""

	Public Property CodEmpresa As String = ""
	Public Property CodCargo As String = ""
	'Position name after MontaSet; group name after LocalizaCargo
	Public Property Denominacao As String = ""
	Public Property PontosInferior As Short
	Public Property PontosSuperior As String = ""
	'1 orders the classes by numeric value in MontaSet
	Public WriteOnly Property ClasseNumerica As Short
		Set(ByVal Value As Short)
			mClasseNumerica = Value
		End Set
	End Property
	Private mClasseNumerica As Short

	Public Property CodGrupo() As String
		Get
			Return mCodGrupo
		End Get
		Set(ByVal Value As String)
			mCodGrupo = UCase(Value)
		End Set
	End Property

	Public Property CodClasse() As String
		Get
			Return mCodClasse
		End Get
		Set(ByVal Value As String)
			mCodClasse = UCase(Value)
		End Set
	End Property

	Private Const SQL_BASE As String = "SELECT CC.CodEmpresa, CC.CodGrupo, CC.CodClasse, CC.CodCargo, CL.PontosInferior, CL.PontosSuperior"

	''' <summary>The positions of the group class by class (TotalSet off: of class CodClasse).</summary>
	Public Sub MontaSet()
		Dim Sql As String = SQL_BASE & ", C.Denominacao FROM (CES_CLASSE_CARGO CC INNER JOIN CES_CLASSE CL ON CL.CodEmpresa = CC.CodEmpresa"
		Sql = Sql & " AND CL.CodGrupo = CC.CodGrupo AND CL.CodClasse = CC.CodClasse)"
		Sql = Sql & " LEFT JOIN CES_CARGO C ON C.CodEmpresa = CC.CodEmpresa AND C.CodCargo = CC.CodCargo"
		Sql = Sql & " WHERE CC.CodEmpresa = ? AND CC.CodGrupo = ?"
		If Not mTotalSet Then
			AbreSet(Sql & " AND CC.CodClasse = ? ORDER BY CC.CodCargo", CodEmpresa, mCodGrupo, mCodClasse)
		ElseIf mClasseNumerica = 1 Then
			AbreSet(Sql & " ORDER BY CAST(CC.CodClasse AS SIGNED), CC.CodCargo", CodEmpresa, mCodGrupo)
		Else
			AbreSet(Sql & " ORDER BY CC.CodClasse, CC.CodCargo", CodEmpresa, mCodGrupo)
		End If
	End Sub

	''' <summary>
	''' Finds the group and class of position CodCargo, in group CodGrupo or in any group when it
	''' is empty: Retorno 0 with CodGrupo, CodClasse and the group name in Denominacao; 1 not linked.
	''' </summary>
	Public Sub LocalizaCargo()
		Dim Sql As String = SQL_BASE & ", G.Denominacao FROM (CES_CLASSE_CARGO CC LEFT JOIN CES_CLASSE CL ON CL.CodEmpresa = CC.CodEmpresa"
		Sql = Sql & " AND CL.CodGrupo = CC.CodGrupo AND CL.CodClasse = CC.CodClasse)"
		Sql = Sql & " LEFT JOIN CES_GRUPO_ATIVIDADE G ON G.CodEmpresa = CC.CodEmpresa AND G.CodGrupo = CC.CodGrupo"
		Sql = Sql & " WHERE CC.CodEmpresa = ? AND CC.CodCargo = ?"
		If Trim(mCodGrupo) <> "" Then
			AbreSet(Sql & " AND CC.CodGrupo = ? ORDER BY CC.CodGrupo", CodEmpresa, CodCargo, mCodGrupo)
		Else
			AbreSet(Sql & " ORDER BY CC.CodGrupo", CodEmpresa, CodCargo)
		End If
	End Sub

	''' <summary>1 when position CodCargo is already linked to a class of some group, else 0.</summary>
	Public ReadOnly Property CargoUnico() As Short
		Get
			If Not TemConexao("CargoUnico") Then Return 0
			Try
				Return If(Exec("SELECT CodCargo FROM CES_CLASSE_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", CodEmpresa, CodCargo).EOF, 0, 1)
			Catch ex As Exception
				Erro("CargoUnico", ex)
				Return 0
			End Try
		End Get
	End Property

	Protected Overrides Sub MoveDados()
		CodEmpresa = Campo("CodEmpresa", "")
		mCodGrupo = Campo("CodGrupo", "")
		mCodClasse = Campo("CodClasse", "")
		CodCargo = Campo("CodCargo", "")
		PontosInferior = Campo("PontosInferior", 0)
		PontosSuperior = "" & Campo("PontosSuperior", "")
		Denominacao = Campo("Denominacao", "")
	End Sub

	Public Function BuscaChave() As Boolean
		Return ChaveExiste("SELECT CodCargo FROM CES_CLASSE_CARGO WHERE CodEmpresa = ? AND CodGrupo = ? AND CodClasse = ? AND CodCargo = ?",
			CodEmpresa, mCodGrupo, mCodClasse, CodCargo)
	End Function

	''' <summary>pModo 1 links the position to the class (BuscaChave first); the link has no other columns to update.</summary>
	Public Sub Salva(ByVal pModo As Short)
		Dim iModo As Short = ModoSalva(pModo)
		If iModo = -1 Then Exit Sub
		Try
			If iModo = 1 Then
				Exec("INSERT INTO CES_CLASSE_CARGO (CodEmpresa, CodGrupo, CodClasse, CodCargo) VALUES (?, ?, ?, ?)", CodEmpresa, mCodGrupo, mCodClasse, CodCargo)
			End If
			mRetorno = 0
		Catch ex As Exception
			Erro("Salva", ex)
		End Try
	End Sub

	Public Sub Exclui()
		If Not TemConexao("Exclui") Then Exit Sub
		Try
			Exec("DELETE FROM CES_CLASSE_CARGO WHERE CodEmpresa = ? AND CodGrupo = ? AND CodClasse = ? AND CodCargo = ?", CodEmpresa, mCodGrupo, mCodClasse, CodCargo)
			mRetorno = 0
		Catch ex As Exception
			Erro("Exclui", ex)
		End Try
	End Sub
End Class
