''' <summary>Ajuda > Informações da sessão: user, station, company, module version and database of the session.</summary>
Friend Class f77InfoSessao
	Inherits VBLibrary.VB6Form

	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		With CR77LibLogin.HSIS
			' Suffixes are added only when non-empty, so a level of "Admin" gives "name (Admin)",
			' while an empty level gives just the name.
			lblUsuario.Caption = .UsrNome & If(.UsrNomeNivel <> "", " (" & .UsrNomeNivel & ")", "")
			lblEstacao.Caption = .NroEstacao & If(.NomeEstacao <> "", " - " & .NomeEstacao, "")
			lblEmpresa.Caption = .CodEmpresa & If(.NomeEmpresa <> "", " - " & .NomeEmpresa, "")
			lblVersao.Caption = .VERSAO
			' Cleared first so the label stays blank when there is no connection.
			lblBanco.Caption = ""
			If .BDConexao IsNot Nothing Then
				Try
					' The query returns a single row, and the fields are read from it directly.
					Dim rs As ADODB.Recordset = .BDConexao.Execute("SELECT DATABASE() AS Banco, VERSION() AS Versao")
					lblBanco.Caption = rs.Fields("Banco").Value & " (" & rs.Fields("Versao").Value & ")"
				Catch ex As Exception
					' A failing query shows its error text here instead of stopping the form from
					' loading.
					lblBanco.Caption = ex.Message
				End Try
			End If
		End With
	End Sub

	Private Sub cmdOk_Click() Handles cmdOk.Click
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
End Class
